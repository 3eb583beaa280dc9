' Stand-in for the host ERP's e-invoicing satellite (Dalvatix): the invoice operations of its
' WinForms library (eFacturasWinForms) that the issued-documents screen calls. Viewers show the
' stored XML/PDF, exports write files into a folder the user picks, payments, the Guardata archive
' and scheduling record what they are given (tables in DalvatixDb.vb), mail goes to the pickup folder.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.WinForms.Common

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms

    ''' <summary>The satellite's wait form (caption and description shown by SplashScreenManager).</summary>
    Public Class WaitForm1
        Inherits DevExpress.XtraWaitForm.WaitForm
    End Class

    Public Class CLS_Invoices

        Private _seCancelo As Boolean

        Private Iterator Function Selected(sel As GridCheckMarksSelection) As IEnumerable(Of CLS_ComprobanteInfo)
            If sel Is Nothing OrElse sel.SelectedCount = 0 Then Throw New Exception("No se ha seleccionado ninguna factura.")
            For i = 0 To sel.SelectedCount - 1
                Yield DalvatixDb.SelectedComprobante(sel.GetSelectedRow(i))
            Next
        End Function

        Private Sub ShowText(title As String, text As String, owner As Form)
            Using f As New Form With {.Text = title, .Width = 800, .Height = 600, .StartPosition = FormStartPosition.CenterParent},
                  box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = text}
                f.Controls.Add(box)
                f.ShowDialog(owner)
            End Using
        End Sub

        ''' <summary>Writes one file per selected comprobante (Nothing content = skipped) into a chosen folder.</summary>
        Private Sub ExportEach(sel As GridCheckMarksSelection, fileName As Func(Of CLS_ComprobanteInfo, String), content As Func(Of CLS_ComprobanteInfo, String))
            Dim list = Selected(sel).ToList()
            Using dlg As New FolderBrowserDialog With {.Description = "¿Dónde se exportará?", .ShowNewFolderButton = True}
                If dlg.ShowDialog() <> DialogResult.OK Then Return
                Dim count = 0
                For Each c In list
                    Dim text = content(c)
                    If text Is Nothing Then Continue For
                    File.WriteAllText(Path.Combine(dlg.SelectedPath, fileName(c)), text)
                    count += 1
                Next
                MessageBox.Show($"Se exportaron {count} archivo(s) a {dlg.SelectedPath}.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Sub

        ''' <summary>A column is kept by its name (two columns may show the same field), else by its field.</summary>
        Private Shared Function LayoutKey(col As DevExpress.XtraGrid.Columns.GridColumn) As String
            Return If(String.IsNullOrEmpty(col.Name), col.FieldName, col.Name)
        End Function

        Public Sub RestoreDevexpressLayout(owner As Form, view As GridView)
            For Each r As DataRow In DalvatixDb.Query("SELECT * FROM DalvatixGridLayout WHERE Form = @p0 ORDER BY VisibleIndex", owner.Name).Rows
                Dim col = view.Columns.FirstOrDefault(Function(c) LayoutKey(c) = r("FieldName").ToString())
                If col Is Nothing Then Continue For
                col.Visible = CBool(r("Visible"))
                col.VisibleIndex = CInt(r("VisibleIndex"))
                col.Width = CInt(r("Width"))
            Next
        End Sub

        Public Sub SaveDevexpressLayout(owner As Form, view As GridView)
            For Each col As DevExpress.XtraGrid.Columns.GridColumn In view.Columns
                If String.IsNullOrEmpty(LayoutKey(col)) Then Continue For
                DalvatixDb.Execute("INSERT OR REPLACE INTO DalvatixGridLayout (Form, FieldName, Visible, VisibleIndex, Width) VALUES (@p0, @p1, @p2, @p3, @p4)",
                                   owner.Name, LayoutKey(col), col.Visible, col.VisibleIndex, col.Width)
            Next
        End Sub

        Public Sub ShowXML(sel As GridCheckMarksSelection, owner As Form)
            For Each c In Selected(sel)
                ShowText($"XML {c.FolioSeries}-{c.FolioNumber}", c.CFDXML, owner)
            Next
        End Sub

        ''' <summary>Opens the stored PDF of each selected comprobante with the system's viewer.</summary>
        Public Sub ShowPDF(sel As GridCheckMarksSelection, owner As Form)
            For Each c In Selected(sel)
                Dim pdf = DalvatixDb.Scalar("SELECT PdfPath FROM DalvatixComprobante WHERE Id = @p0", c.Id)
                If pdf Is Nothing OrElse Not File.Exists(pdf.ToString()) Then
                    MessageBox.Show(owner, $"El comprobante {c.FolioSeries}-{c.FolioNumber} no tiene PDF almacenado.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    FileViewer.Open(pdf.ToString())
                End If
            Next
        End Sub

        Public Sub ShowAcuse(sel As GridCheckMarksSelection, owner As Form)
            For Each c In Selected(sel)
                If String.IsNullOrEmpty(c.AcuseCancelado) Then
                    MessageBox.Show(owner, $"El comprobante {c.FolioSeries}-{c.FolioNumber} no tiene acuse de cancelación.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ShowText($"Acuse {c.FolioSeries}-{c.FolioNumber}", c.AcuseCancelado, owner)
                End If
            Next
        End Sub

        Public Sub ExportXML(sel As GridCheckMarksSelection)
            ExportEach(sel, Function(c) $"{c.FolioSeries}{c.FolioNumber}.xml", Function(c) c.CFDXML)
        End Sub

        Public Sub ExportAcuseCancelado(sel As GridCheckMarksSelection)
            ExportEach(sel, Function(c) $"Acuse_{c.FolioSeries}{c.FolioNumber}.xml", Function(c) If(String.IsNullOrEmpty(c.AcuseCancelado), Nothing, c.AcuseCancelado))
        End Sub

        ''' <summary>Writes each comprobante as an RTF document Word opens.</summary>
        Public Sub ExportWord(sel As GridCheckMarksSelection)
            ExportEach(sel, Function(c) $"{c.FolioSeries}{c.FolioNumber}.rtf",
                       Function(c) "{\rtf1\ansi\deff0{\fonttbl{\f0 Courier New;}}\f0\fs18 " &
                           String.Concat(DalvatixDb.Render(c).Select(Function(ch) If(ch = vbLf, "\par ", If(ch = vbCr, "", If("\{}".Contains(ch), "\" & ch, If(AscW(ch) > 127, $"\u{AscW(ch)}?", ch.ToString())))))) & "}")
        End Sub

        Public Sub PrintPDF(sel As GridCheckMarksSelection)
            Dim files = Selected(sel).Select(Function(c) DalvatixDb.PrintComprobante(c)).ToList()
            MessageBox.Show($"Se enviaron {files.Count} comprobante(s) a impresión ({Path.GetDirectoryName(files(0))}).", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>Schedules the selected invoices as recurring (DalvatixFacturaFija).</summary>
        Public Sub SendInvoiceToFacturasFijas(sel As GridCheckMarksSelection, progress As XtraProgressControl)
            For Each c In Selected(sel)
                DalvatixDb.Execute("INSERT INTO DalvatixFacturaFija (ComprobanteId, OperationId, Serie, Folio, Fecha) VALUES (@p0, @p1, @p2, @p3, @p4)", c.Id, c.OperationId, c.FolioSeries, c.FolioNumber, Now)
                progress?.PerformStep()
            Next
        End Sub

        ''' <summary>Mails each selected comprobante to the grid's Email (with its receipt when cancelled).</summary>
        Public Sub ReSendByEmail(sel As GridCheckMarksSelection, progress As XtraProgressControl, withPdf As Boolean)
            If progress IsNot Nothing Then progress.Visible = True : progress.Reset() : progress.MaxValue = sel.SelectedCount
            Try
                For i = 0 To sel.SelectedCount - 1
                    Dim c = DalvatixDb.SelectedComprobante(sel.GetSelectedRow(i))
                    Dim email = CType(sel.GetSelectedRow(i), DataRowView)("Email").ToString()
                    If email <> "" Then c.Email = email
                    DalvatixDb.SendComprobante(c, "Comprobante fiscal digital", withPdf)
                    If Not String.IsNullOrEmpty(c.AcuseCancelado) Then Call New BusinessLayer.CLS_CancelacionCFDI().EnviarAcuse(c)
                    progress?.PerformStep()
                Next
            Finally
                If progress IsNot Nothing Then progress.Visible = False
            End Try
        End Sub

        ''' <summary>Cancels the single selected comprobante with the reason the user picks (the
        ''' re-invoicing flow uses "02"). True when the request went through.</summary>
        Public Overridable Function Cancel(sel As GridCheckMarksSelection, progress As XtraProgressControl, cancelPago As Boolean, isRefacturacion As Boolean) As Boolean
            _seCancelo = False
            Dim c = Selected(sel).First()
            Dim motivo = "02", uuid As String = Nothing
            If Not isRefacturacion AndAlso Not AskReason(c, motivo, uuid) Then Return False
            c = DalvatixDb.Cancelar(c.Id, motivo, uuid)
            _seCancelo = c.IsCancelled
            progress?.PerformStep()
            Return True
        End Function

        Public Overridable Function GetSeCancelo() As Boolean
            Return _seCancelo
        End Function

        Private Function AskReason(c As CLS_ComprobanteInfo, ByRef motivo As String, ByRef uuid As String) As Boolean
            Using f As New Form With {.Text = $"Cancelar {c.FolioSeries}-{c.FolioNumber}", .Width = 520, .Height = 170, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent},
                  reason As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Left = 10, .Top = 10, .Width = 480},
                  sust As New TextBox With {.Left = 10, .Top = 45, .Width = 480},
                  ok As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Left = 330, .Top = 85},
                  no As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Left = 415, .Top = 85}
                reason.Items.AddRange([Enum].GetNames(GetType(CLS_ComprobanteInfo.eMotivoCancelacion)))
                reason.SelectedIndex = 1
                AddHandler reason.SelectedIndexChanged, Sub() sust.Enabled = reason.SelectedIndex = 0
                sust.Enabled = False
                f.Controls.AddRange({reason, sust, ok, no})
                f.AcceptButton = ok : f.CancelButton = no
                If f.ShowDialog(Form.ActiveForm) <> DialogResult.OK Then Return False
                motivo = "0" & (reason.SelectedIndex + 1)
                uuid = If(reason.SelectedIndex = 0, sust.Text.Trim(), Nothing)
                Return True
            End Using
        End Function

        ''' <summary>Copies the pre-invoice of the comprobante into a new draft dated fecha with the
        ''' relation type; returns the draft's number (its Id).</summary>
        Public Function CopyOperationRefacturacion(count As Integer, comprobanteId As Integer, bookId As Integer, serie As String, tipoRelacion As String, uuid As String, fecha As Date) As Integer
            Dim c = DalvatixDb.LoadComprobante("Id = @p0", comprobanteId)
            Dim op = If(c Is Nothing, Nothing, DalvatixDb.LoadOperacion(c.OperationId))
            If op Is Nothing Then Throw New Exception($"No se encontró la prefactura del comprobante {serie} {comprobanteId}.")
            op.Id = 0 : op.FolioNumber = "" : op.UUID = "" : op.cxcFolioPoliza = "" : op.IsDraft = True : op.GenPago = False
            op.TipoRelacionCFDIRelacionado = tipoRelacion : op.InvoiceDate = fecha : op.FechaFactura = fecha
            Return DalvatixDb.SaveOperacion(op)
        End Function

        ''' <summary>Mails the receiver the request to accept the cancellation.</summary>
        Public Sub SendByMailSelectorRequestForCancellation(c As CLS_ComprobanteInfo)
            DalvatixDb.SendMail(c.Email, $"Solicitud de cancelación {c.FolioSeries}-{c.FolioNumber}",
                                $"El emisor {c.EmisorRFC} solicita la cancelación del comprobante {c.UUID} por {c.Total:N2}. Acepte o rechace la solicitud en el buzón tributario.")
        End Sub
    End Class

    Public Class CLS_InvoicesPagos
        ''' <summary>Cancels a payment that has not been stamped.</summary>
        Public Sub CancelarPago(idPago As String, flag As Boolean)
            If DalvatixDb.Execute("UPDATE DalvatixPago SET IsCancelled = 1 WHERE IdPago = @p0 AND PUUID = ''", CInt(idPago)) = 0 Then
                Throw New Exception($"El pago {idPago} no existe o ya está timbrado.")
            End If
        End Sub
    End Class

    ''' <summary>Payments of invoices: each one stores the payment (DalvatixPago/DalvatixPagoDocto), posts
    ''' it (a poliza and a credit of each invoice's balance) and, when stamped, gives it a UUID.</summary>
    Public Class CLS_RecepcionPagos
        Public Property SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
        Public Property ProgramMessageBarStaticItem As DevExpress.XtraBars.BarStaticItem

        Public Function GenerarPago(ops As List(Of CLS_OperacionInfo), ByRef op As CLS_OperacionInfo, b As Boolean, n As Integer, sendMail As Boolean, s As String) As Boolean
            op = Pagar(ops, "Generico", True, sendMail)
            Return op IsNot Nothing
        End Function

        Public Function GenerarPagoOASIS(ops As List(Of CLS_OperacionInfo), ByRef op As CLS_OperacionInfo, b As Boolean, n As Integer) As Boolean
            op = Pagar(ops, "OASIS", True, False)
            Return op IsNot Nothing
        End Function

        Public Function GenerarPagoHotelGenerico(ops As List(Of CLS_OperacionInfo), ByRef op As CLS_OperacionInfo, b As Boolean, n As Integer, b2 As Boolean) As Boolean
            op = Pagar(ops, "HotelGenerico", True, False)
            Return op IsNot Nothing
        End Function

        Public Function GenerarPago_Aldevia(ops As List(Of CLS_OperacionInfo), ByRef op As CLS_OperacionInfo, b As Boolean, n As Integer) As Boolean
            op = Pagar(ops, "Aldevia", True, False)
            Return op IsNot Nothing
        End Function

        Public Function GenerarPagoGSM_copiaFrm(ops As List(Of CLS_OperacionInfo), ByRef op As CLS_OperacionInfo, b As Boolean, n As Integer) As Boolean
            op = Pagar(ops, "GSM", True, False)
            Return op IsNot Nothing
        End Function

        ''' <summary>Factoring, first part: the payment is recorded unstamped.</summary>
        Public Function GenerarPagoMulti(ops As List(Of CLS_OperacionInfo), a As Object, b As Object, ByRef documentProcess As String, s As String, flag As Boolean,
                                         ByRef sucursal As EntityObjects.CLS_SurcursalInfo) As EntityObjects.Complementos.CLS_Pago
            Dim pago = Pagar(ops, "Factoraje", False, False)
            If pago Is Nothing Then Return Nothing
            documentProcess = $"Pago {pago.FolioNumber}"
            sucursal = New EntityObjects.CLS_SurcursalInfo
            Return New EntityObjects.Complementos.CLS_Pago
        End Function

        ''' <summary>Lookup over the chart of accounts; writes the chosen account (Nothing on cancel).</summary>
        Public Sub AyudaCuentasPago(target As DevExpress.XtraEditors.ButtonEdit)
            BookStore.EnsureSchema()
            Dim row = LORVAVEX.EVRERA.Funciones.ayudaF4x_(HostDb.Query("SELECT Cuenta, Descripcion FROM [eCuentasContables] ORDER BY Cuenta"), "", "Cuentas de banco",
                                                          "Cuenta", "Cuenta", "Descripcion", "Descripción", "", "", "", "")
            target.EditValue = If(row Is Nothing, Nothing, row("Cuenta"))
        End Sub

        Private Sub Progress(text As String)
            If ProgramMessageBarStaticItem IsNot Nothing Then ProgramMessageBarStaticItem.Caption = text
            If SplashScreenManager1 IsNot Nothing AndAlso SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.SetWaitFormDescription(text)
        End Sub

        ''' <summary>The payment as an operation (FolioSerie "P", FolioNumber its number), or Nothing.</summary>
        Private Function Pagar(ops As List(Of CLS_OperacionInfo), tipo As String, stamp As Boolean, sendMail As Boolean) As CLS_OperacionInfo
            If ops Is Nothing OrElse ops.Count = 0 Then Return Nothing
            Dim banco = ops(0).CveCtaContablePago
            If String.IsNullOrEmpty(banco) Then
                Dim edit As New DevExpress.XtraEditors.ButtonEdit
                AyudaCuentasPago(edit)
                If edit.EditValue Is Nothing Then Return Nothing
                banco = edit.EditValue.ToString()
            End If
            Progress("Registrando el pago...")
            Dim ledger As New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_PolizaBAL
            Dim lines = ops.Select(Function(o)
                                       Dim client = New LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.Client().GetClient(o.Receptor.Rfc)
                                       Dim cuenta = If(client Is Nothing, "", client.CveCtaContable)
                                       Dim saldo = If(cuenta = "", 0D, ledger.GetSaldoFactura(cuenta, o.FolioNumber))
                                       Return New With {o, cuenta, .Importe = If(saldo > 0, Math.Min(saldo, o.TotalImporte), o.TotalImporte)}
                                   End Function).ToList()
            Dim total = lines.Sum(Function(l) l.Importe)
            ' The payment's UUID is a GUID made on this machine, and nothing is stamped. In a real
            ' CFDI payment complement, the UUID comes from the fiscal stamp.
            Dim puuid = If(stamp, Guid.NewGuid().ToString().ToUpperInvariant(), "")
            Dim id = DalvatixDb.Insert("INSERT INTO DalvatixPago (PUUID, Tipo, Fecha, Importe, CveCtaContable, ReceptorRfc) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                       puuid, tipo, Now, total, banco, ops(0).Receptor.Rfc)
            Dim poliza = DalvatixDb.Poliza("P", "P", id.ToString(), banco, total, $"Pago {id}")
            DalvatixDb.Execute("UPDATE DalvatixPago SET cxcFolioPoliza = @p1 WHERE IdPago = @p0", id, poliza)
            For Each l In lines
                DalvatixDb.Execute("INSERT INTO DalvatixPagoDocto (IdPago, UUID, Serie, Folio, Importe) VALUES (@p0, @p1, @p2, @p3, @p4)", id, l.o.UUID, l.o.FolioSerie, l.o.FolioNumber, l.Importe)
                LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.DefaultBooks.CLS_PolizaBAL.Registrar(l.cuenta, l.o.FolioNumber, 0D, l.Importe, $"Pago {id}, póliza {poliza}")
            Next
            Dim pago As New CLS_OperacionInfo With {.FolioSerie = "P", .FolioNumber = id.ToString(), .UUID = puuid, .cxcFolioPoliza = poliza, .TotalImporte = total,
                                                    .GranTotal = total, .Receptor = ops(0).Receptor, .CveCtaContablePago = banco, .InvoiceDate = Now}
            If sendMail AndAlso Not String.IsNullOrEmpty(pago.Receptor.Email) Then
                DalvatixDb.SendMail(pago.Receptor.Email, $"Complemento de pago P-{id}", String.Join(vbCrLf, lines.Select(Function(l) $"{l.o.FolioSerie}-{l.o.FolioNumber} {l.o.UUID}: {l.Importe:N2}")))
            End If
            Progress("")
            Return pago
        End Function
    End Class

    ''' <summary>The Guardata document archive: records each document sent or cancelled (DalvatixGuardata).</summary>
    Public Class CLS_Interface2Guardata
        Public Function StartImportation(uuid As String, cnn As String, ssm As DevExpress.XtraSplashScreen.SplashScreenManager, tipo As String, ByRef count As Integer) As Hashtable
            Return Send(uuid, cnn, ssm, tipo, False, count)
        End Function

        Public Function StartCancelacion(uuid As String, cnn As String, ssm As DevExpress.XtraSplashScreen.SplashScreenManager, tipo As String, ByRef count As Integer) As Hashtable
            Return Send(uuid, cnn, ssm, tipo, True, count)
        End Function

        ''' <summary>Errors as uuid → message; empty when recorded.</summary>
        Private Function Send(uuid As String, cnn As String, ssm As DevExpress.XtraSplashScreen.SplashScreenManager, tipo As String, cancel As Boolean, ByRef count As Integer) As Hashtable
            Dim errors As New Hashtable
            Dim c = DalvatixDb.LoadComprobante("UUID = @p0 COLLATE NOCASE", Trim(uuid))
            If c Is Nothing Then
                errors(uuid) = $"El comprobante {uuid} no existe."
                Return errors
            End If
            If ssm IsNot Nothing AndAlso ssm.IsSplashFormVisible Then ssm.SetWaitFormDescription($"Guardata: {c.FolioSeries}-{c.FolioNumber}")
            DalvatixDb.Execute("INSERT OR IGNORE INTO DalvatixGuardata (UUID) VALUES (@p0)", c.UUID)
            DalvatixDb.Execute("UPDATE DalvatixGuardata SET Serie = @p1, Folio = @p2, Origen = @p3, Conexion = @p4, Cancelado = (Cancelado OR @p5), Informacion = @p6, Fecha = @p7 WHERE UUID = @p0",
                               c.UUID, c.FolioSeries, c.FolioNumber.ToString(), tipo, cnn, cancel, If(cancel, "Cancelado", "Documento Valido."), Now)
            DalvatixDb.Execute("UPDATE DalvatixComprobante SET IsInGuardata = 1, IsCancelledInGuardata = (IsCancelledInGuardata OR @p1) WHERE Id = @p0", c.Id, cancel)
            count += 1
            Return errors
        End Function
    End Class

    Public Class CLS_Addenda
        ''' <summary>The addenda configured for the receiver (DalvatixAddenda), or Nothing.</summary>
        Public Shared Function SelectAddenda(rfc As String, tipoOperacion As String, numeroOrden As String) As CLS_AddendaInfo
            Dim id = DalvatixDb.Scalar("SELECT AddendaBookId FROM DalvatixAddenda WHERE Rfc = @p0 COLLATE NOCASE", rfc)
            Return If(id Is Nothing, Nothing, New CLS_AddendaInfo With {.AddendaBookId = CInt(id)})
        End Function
    End Class

End Namespace
