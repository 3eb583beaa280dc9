Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.Forms
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.WinForms.Common
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer

Namespace BusinessLayer

    ''' <summary>The host's invoice operations, with the cancellation asking its reason in xFEC830010.</summary>
    Public Class CLS_InvoicesCartaPorte
        Inherits LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms.CLS_Invoices

        Private _seCancelo As Boolean

        ''' <summary>
        ''' Cancels the single checked document: asks the reason (and the substituting UUID for
        ''' reason 01), then requests the cancellation from the host. True when it was requested.
        ''' </summary>
        Public Overrides Function Cancel(sel As GridCheckMarksSelection, progress As XtraProgressControl, cancelaPago As Boolean, isRefacturacion As Boolean) As Boolean
            _seCancelo = False
            If sel Is Nothing OrElse sel.SelectedCount <> 1 Then Throw New Exception("Seleccione una sola factura para cancelar.")
            Dim id = CInt(CType(sel.GetSelectedRow(0), DataRowView)("num_doc"))
            Dim motivo = "02", uuid As String = Nothing
            If Not isRefacturacion Then
                Using dlg As New xFEC830010()
                    If dlg.ShowDialog() <> DialogResult.OK Then Return False
                    motivo = dlg.MotivoCancelacion
                    uuid = dlg.UUID
                End Using
            End If
            Dim c = New CLS_CancelacionCFDI().SolicitarCancelacion(id, motivo, uuid)
            _seCancelo = c.IsCancelled
            If progress IsNot Nothing Then progress.PerformStep()
            Return True
        End Function

        ''' <summary>True when the last Cancel left the document cancelled (not waiting for the receiver).</summary>
        Public Overrides Function GetSeCancelo() As Boolean
            Return _seCancelo
        End Function

    End Class

End Namespace
