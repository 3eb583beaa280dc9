' Hosts a general configuration control: on activation while bStart is set, the control loads its
' data, and the save button asks the control to store it and reports the outcome.
Namespace Forms
Public Class xCPC120011

    Private Sub xCPC120011_Load(sender As Object, e As EventArgs) Handles Me.Load

        FormNameBarStaticItem.Caption = Me.Name

    End Sub

    Private Sub xCPC120011_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Clearing bStart before LoadData means a failed load is not retried on later activations.
        If bStart = True Then
            bStart = False

            Try
                Call CtrL_ConfiguracionGeneral1.LoadData()
            Catch ex As Exception
                MessageBox.Show(String.Format("xCPC120011_Activated: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

        End If

    End Sub

    Private Sub GuardarBarButtonItem_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GuardarBarButtonItem.ItemClick

        Try
            If CtrL_ConfiguracionGeneral1.Guardar = True Then
                Call MessageBox.Show("Configuración guardada correctamente", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting DialogResult to OK closes a modally shown form and tells the caller the
                ' save succeeded; on failure the form stays open.
                Me.DialogResult = DialogResult.OK
            Else
                Call MessageBox.Show("Error al intentar guardar la configuración", "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("GuardarBarButtonItem_ItemClick: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

End Class
End Namespace
