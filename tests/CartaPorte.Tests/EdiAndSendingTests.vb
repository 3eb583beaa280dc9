Imports System.IO
Imports System.Reflection
Imports CartaPorte.Classes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

''' <summary>Sending issued documents to Guardata and Dalvatix, and the EDI export and import of complements.</summary>
Public Class EdiAndSendingTests

    <Fact>
    Public Sub SentToGuardataWhenItsProjectIsConfigured()
        Using New FreshDatabase()
            Prepare()
            Issue()
            ' The host's interface configuration names the Guardata project: 1, the project this program runs on.
            Run("CPAV", "Cambios guardados correctamente.",
                Sub(window)
                    Click(window, "Agregar")
                    Dim rows = Only(Of DataGridView)(window)
                    rows.CurrentCell = rows.Rows(0).Cells("IdGuardataProject")
                    rows.CurrentCell.Value = 1L
                    Click(window, "Guardar")
                    window.Close()
                End Sub)
            Dim marked As Object = Nothing
            Expect(InIssuedList(
                Sub(list)
                    TickRow(list, 0)
                    Click(list, "Enviar a Guardata")
                    marked = Grid(list).GetRowCellValue(0, "IsInGuardata")
                End Sub), "¿Desea enviar al proyecto de guardata la(s) [1] factura(s) seleccionada(s)?", "1 facturas enviadas correctamente.*")
            Assert.True(CBool(marked))
        End Using
    End Sub

    <Fact>
    Public Sub SentToDalvatixFromTheListAndByKey()
        Using New FreshDatabase()
            Prepare()
            Issue()
            Run("CPAC", "Configuración guardada correctamente",
                Sub(window)
                    Activate(window)
                    Find(Of CheckEdit)(window, "EnviarADalvatixCheckEdit").Checked = True
                    Find(Of LookUpEdit)(window, "DalvatixProjectIdLookUpEdit").EditValue = 1
                    Click(window, "Guardar")
                End Sub)
            Dim result As String = Nothing, book As String = Nothing, id As String = Nothing
            Expect(InIssuedList(
                Sub(list)
                    book = CStr(Grid(list).GetRowCellValue(0, "CVE_BLOQ"))
                    id = CStr(Grid(list).GetRowCellValue(0, "NoControl"))
                    Click(list, "Enviar a Dalvatix")
                    TickRow(list, 0)
                    Click(list, "Enviar a Dalvatix")
                End Sub,
                Sub(window) If TypeOf window Is CartaPorte.Forms.xCPE610010 Then result = Find(Of MemoEdit)(window, "MemoEditImport").Text),
                "No ha seleccionado ninguna Factura para enviar a Dalvatix.", "¿Desea enviar al proyecto de Dalvatix la(s) [1] factura(s) seleccionada(s)?")
            Assert.StartsWith("1 facturas enviadas correctamente." & Environment.NewLine, result)
            Assert.Equal({String.Format("Comprobante importado correctamente (ID: {0}).", id)}, Answering(Sub() Call Opt("CPAY", book, id).PerformOption()))
            Assert.Equal({"No se recibieron todos los parámetros: ComprobanteBookId, ComprobanteId"}, Answering(Sub() Call Opt("CPAY", book).PerformOption()))
            Assert.Equal({"El primer parámetro [ComprobanteBookId] no es válido."}, Answering(Sub() Call Opt("CPAY", "x", "1").PerformOption()))
        End Using
    End Sub

    ''' <summary>A document of series A: captured through the series' integrator (CPAF 01), issued with "Emitir" in the pending list.</summary>
    Private Shared Sub Issue()
        Expect(Answering(Sub() Call Opt("CPAF", "01").PerformOption(), onWindow:=
            Sub(window)
                If window.Name = "xCPC110010" Then
                    Find(Of ComboBox)(window, "SerieComboBox").Text = "A"
                    Click(window, "Aceptar")
                    Return
                End If
                For Each field In {({"Receptor.Rfc", "XAXX010101000"}), ({"Receptor.RazonSocial", "CLIENTE DE PRUEBA"}), ({"Receptor.Email", "cliente@example.com"}),
                                   ({"Receptor.DomicilioFical.CodigoPostal", "42501"}), ({"UsoCFDI", "G03"}), ({"MetodoPago", "PUE"}), ({"FormaPago", "01"})}
                    Find(Of TextBox)(window, field(0)).Text = field(1)
                Next
                Click(window, "Agregar concepto")
                Dim row = Only(Of DataGridView)(window).Rows(0)
                For Each cell In {({"ClaveProdServ", "78101800"}), ({"Descripcion", "Flete"}), ({"ClaveUnidad", "E48"}), ({"Cantidad", 1D}), ({"ValorUnitario", 1000D}), ({"IvaPorciento", 16D}), ({"IvaImporte", 160D})}
                    row.Cells(CStr(cell(0))).Value = cell(1)
                Next
                Click(window, "Guardar")
                window.Close()
            End Sub), "Prefactura * guardada en la serie A.")
        Run("CPAG", "Se emitió el comprobante A-* con el folio fiscal *.",
            Sub(window)
                Click(window, "Emitir")
                window.Close()
            End Sub, answer:=DialogResult.Yes)
    End Sub

    ''' <summary>Runs CPAH: the issued list, searched for this month, goes to onList and is closed; other windows it opens (wait forms too) go to onOther.</summary>
    Private Shared Function InIssuedList(onList As Action(Of Form), Optional onOther As Action(Of Form) = Nothing) As List(Of String)
        Return Answering(Sub() Call New CLS_MenuOption("CPAH").PerformOption(), DialogResult.Yes,
            Sub(window)
                If window.Name <> "xCPC600010" Then
                    If onOther IsNot Nothing Then onOther(window)
                    Return
                End If
                Find(Of SimpleButton)(window, "SearchSimpleButton").PerformClick()
                onList(window)
                window.Close()
            End Sub)
    End Function

    Private Shared Function Grid(list As Form) As GridView
        Return DirectCast(Find(Of GridControl)(list, "InvoicesGridControl").MainView, GridView)
    End Function

    ''' <summary>Ticks the row's check mark as a click on it does.</summary>
    Private Shared Sub TickRow(list As Form, row As Integer)
        Dim rows = Grid(list).DataGridView
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rows, {New DataGridViewCellEventArgs(rows.Columns("CheckMarkSelection").Index, row)})
    End Sub

    Private Shared Function Opt(key As String, ParamArray parameters As String()) As CLS_MenuOption
        Return New CLS_MenuOption(key) With {.ParameterList = parameters.ToList()}
    End Function

    ''' <summary>Fails unless each pattern (literal but for *) matches one of the texts.</summary>
    Private Shared Sub Expect(texts As List(Of String), ParamArray expected As String())
        Assert.True(expected.All(Function(e) texts.Any(Function(t) t Like e.Replace("[", "[[]").Replace("?", "[?]").Replace("#", "[#]"))), String.Format("se esperaba ""{0}"", llegó: {1}", String.Join(""", """, expected), String.Join(" | ", texts)))
    End Sub

End Class
