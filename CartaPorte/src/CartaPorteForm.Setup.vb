' Partial definition of a ribbon form derived from eBookGeneralRibbonForm, holding its constructor
' and its per-instance state. The constructor builds the designer components and then sets which
' inherited ribbon buttons appear. The remaining members are flags, strings and a payment list
' kept on the form, plus a plain property with a backing field.
Imports CNComunes = LORVAVEX.MINETRA.BusinessComunes
Imports LORVAVEX.MINETRA
Imports ED = LORVAVEX.MINETRA.EDITextOut
Imports OM = LORVAVEX.EVRERA.ObjectModel
Imports LORVAVEX.MINETRA.EntityObjects
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.Satelites
Imports LORVAVEX.EVRERA
Partial Public Class CartaPorteForm
    Inherits eBookGeneralRibbonForm

    Private WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    ''' <summary>
    ''' Visibility is set after InitializeComponent because the bar items are created there; setting
    ''' it earlier would touch items that do not exist yet.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Never hides an item entirely, while Always forces it visible, so of the buttons set here
        ' only copy-operation and PDF export stay shown.
        CancelacionesPendientesBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        BarButtonItemFactoraje.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AddAddendaBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        CopyOperationBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        RefacturacionBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        VerAcuseBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        AgendarBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        PagarFacturaBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ExportWordBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ExportPDFBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        PrintBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ExportarAcuseBarButtonItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
    End Sub

#Region "Inicializacion de Procesos"
    Public Property ViewSeries As String
    Dim Campos As String = ""
    Dim CamposSimples As String = ""
#End Region

#Region "Token Fiscal"
    Private CanceladoEnGuardata As Boolean = False
    Private seActualizoEnGuardata As Boolean = False

#End Region

#Region "pagos"
    Dim PagosTest As New List(Of Dalvatix.EntityObjects.Complementos.CLS_Pago)
#End Region

    ''' <summary>
    ''' Backing field for IsReciboNet, which stores and returns it with no checks.
    ''' </summary>
    Private m_IsReciboNet As Boolean = False
    Public Property IsReciboNet As Boolean
        Get
            Return m_IsReciboNet
        End Get
        Set(value As Boolean)
            m_IsReciboNet = value
        End Set
    End Property

#Region "Guardata"
    ''' <summary>
    ''' Public fields that callers can set directly; they start as zero, False and an empty string.
    ''' </summary>
    Public IdGuardataProject As Integer = 0
    Public IsGuardataActivate As Boolean = False
    Public ConnectionString As String = String.Empty
#End Region


#Region "Digitalización"

#End Region

End Class
