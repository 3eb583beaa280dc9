Imports CartaPorteCore.EntityObjects
Imports CartaPorteCore.General.CLS_Enumeradores

Namespace Forms
''' <summary>
''' Adds or edits one intermediate location of the waybill: one CTRL_Ubicacion in a dialog. The
''' settings go straight to the control, so they are in place when its Load runs SetupCapture.
''' </summary>
Public Class UbicacionEditForm

    Public Property TipoTransporte As eTipoTransporte
        Get
            Return CtrL_Ubicacion1.TipoTransporte
        End Get
        Set(value As eTipoTransporte)
            CtrL_Ubicacion1.TipoTransporte = value
        End Set
    End Property

    Public Property TipoUbicacion As eTipoUbicacion
        Get
            Return CtrL_Ubicacion1.TipoUbicacion
        End Get
        Set(value As eTipoUbicacion)
            CtrL_Ubicacion1.TipoUbicacion = value
        End Set
    End Property

    Public Property UbicacionIntermedia As Boolean
        Get
            Return CtrL_Ubicacion1.UbicacionIntermedia
        End Get
        Set(value As Boolean)
            CtrL_Ubicacion1.UbicacionIntermedia = value
        End Set
    End Property

    Public Property TransporteInternacional As Boolean
        Get
            Return CtrL_Ubicacion1.TransporteInternacional
        End Get
        Set(value As Boolean)
            CtrL_Ubicacion1.TransporteInternacional = value
        End Set
    End Property

    ''' <summary>The location shown; on OK it holds the captured values.</summary>
    Public Property UbicacionInfo As CLS_CartaPorteUbicacion_Info

    Private Sub UbicacionEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormNameBarStaticItem.Caption = Name
    End Sub

    Private Sub UbicacionEditForm_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' The control has run its SetupCapture by now, so the values it shows are not reset.
        If bStart Then
            bStart = False
            Try
                CtrL_Ubicacion1.SetControlsValues(UbicacionInfo)
            Catch ex As Exception
                MessageBox.Show(String.Format("UbicacionEditForm_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    Private Sub AceptarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AceptarBarButtonItem.ItemClick
        If bEnableEvents Then
            bEnableEvents = False
            Try
                CtrL_Ubicacion1.ControlIsValid()
                UbicacionInfo = CtrL_Ubicacion1.GetControlsValues()
                DialogResult = DialogResult.OK
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                bEnableEvents = True
            End Try
        End If
    End Sub

End Class
End Namespace
