Imports System.Text.RegularExpressions
Imports CartaPorte.Classes
Imports CartaPorte.Forms
Imports DevExpress.XtraGrid
Imports LORVAVEX.MINETRA.Satelites.Dalvatix
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.BusinessLayer
Imports Xunit

''' <summary>New pre-invoices through the series' integrator capture, and the list of those pending to issue.</summary>
Public Class PendingJobsTests

    ''' <summary>
    ''' The four modes, each on its own line, end both transport-code errors.
    ''' </summary>
    Private Shared ReadOnly Modes As String = String.Format("{0}01-Autotransporte{0}02-Transp. Marítimo{0}03-Transp. Aéreo{0}04-Transp. Ferroviario", Environment.NewLine)

    ''' <summary>CPAF with the parameters, as the start runs it.</summary>
    Private Shared Function Cpaf(ParamArray parameters As String()) As Action
        ' The parameters become ParameterList as the start passes them; called with none, the list
        ' is empty.
        Return Sub() Call New CLS_MenuOption("CPAF") With {.ParameterList = parameters.ToList()}.PerformOption()
    End Function

    ''' <summary>Runs "Pendientes por Emitir", every question answered Sí, handing each window to onWindow; returns the messages.</summary>
    Private Shared Function InPendingList(onWindow As Action(Of Form)) As List(Of String)
        Return Answering(Sub() Call New CLS_MenuOption("CPAG").PerformOption(), DialogResult.Yes, onWindow)
    End Function

    ''' <summary>The pre-invoice ids the pending list shows.</summary>
    Private Shared Function Listed(window As Form) As List(Of Integer)
        ' NUM_DOC comes from the row's bound DataRowView rather than a visible cell, giving the
        ' ids in grid order.
        Return Only(Of DataGridView)(window).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(DirectCast(r.DataBoundItem, DataRowView)("NUM_DOC"))).ToList()
    End Function

    ''' <summary>Selects the pre-invoice's row in the pending list and clicks the button.</summary>
    Private Shared Sub ClickOn(window As Form, id As Integer, caption As String)
        Dim grid = Only(Of DataGridView)(window)
        ' The id must be listed, or IndexOf gives -1. The first visible cell is taken because a
        ' DataGridView refuses a hidden CurrentCell.
        grid.CurrentCell = grid.Rows(Listed(window).IndexOf(id)).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        Click(window, caption)
    End Sub

    ''' <summary>Emitir on the pending pre-invoice, confirmed; checks it left the list and returns the UUID it was stamped with.</summary>
    Private Shared Function Issue(id As Integer) As String
        Dim texts = InPendingList(
            Sub(window)
                ClickOn(window, id, "Emitir")
                ' Checked inside the window, right after Emitir, that the row has left the list.
                Assert.DoesNotContain(id, Listed(window))
            End Sub)
        ' texts(0) is the confirmation and texts(1) the result.
        Assert.Equal(String.Format("¿Desea emitir la prefactura {0}?", id), texts(0))
        ' The pattern requires folio A-1 and a 36-character UUID in upper-case hex, so this only
        ' holds for the series' first issued document.
        Dim issued = Regex.Match(texts(1), "^Se emitió el comprobante A-1 con el folio fiscal ([0-9A-F-]{36})\.$")
        Assert.True(issued.Success, texts(1))
        Return issued.Groups(1).Value
    End Function

    <Fact>
    Public Sub IntegratorCaptureOfTheSeriesSavesPendingPreInvoices()
        Using New FreshDatabase()
            Prepare()
            Dim fromRibbon As Integer
            ' The main window's ribbon button is the second way in; Using disposes that window
            ' after the capture.
            Using main As New xTPM100010
                fromRibbon = CapturePreInvoice(Sub() Click(main, "Prefactura Autotransp. Federal"))
            End Using
            Dim fromOption = CapturePreInvoice()
            Dim pending As List(Of Integer) = Nothing
            InPendingList(Sub(window) pending = Listed(window))
            ' The expected order puts the later capture first.
            Assert.Equal({fromOption, fromRibbon}, pending)
            Assert.Equal({"No se recibió el tipo de transporte:" & Modes}, Answering(Cpaf()))
            Assert.Equal({"Tipo de transporte incorrecto, se esperaba:" & Modes}, Answering(Cpaf("at")))
            ' Series CP has no capture created for it.
            Assert.Equal({"No se ha configurado un integrador para la captura."}, Answering(Cpaf("01"), onWindow:=Sub(window) PickSeries(window, "CP")))
        End Using
    End Sub

    <Fact>
    Public Sub PendingListIssuesAndDeletesPreInvoices()
        Using New FreshDatabase()
            ' On an empty database the pending list stops at the first missing prerequisite: the
            ' certificate first, then the series.
            Assert.Equal({"No cuenta con ningun certificado activo. Favor de configurar certficado."}, InPendingList(Nothing))
            SaveCompany()
            AddCertificate()
            Assert.Equal({"No cuenta con SERIE/FOLIOS configurados. Configure nueva serie y folios."}, InPendingList(Nothing))
        End Using
        Using New FreshDatabase()
            Prepare()
            ' Three captures in order; the middle one is issued and the last deleted.
            Dim kept = CapturePreInvoice(), issued = CapturePreInvoice(), deleted = CapturePreInvoice()
            Dim uuid = Issue(issued)
            ' Among the issued documents of the month.
            Dim uuids As IEnumerable(Of String) = Nothing
            Answering(Sub() Call New CLS_MenuOption("CPAH").PerformOption(), onWindow:=
                Sub(window)
                    Find(Of Button)(window, "SearchSimpleButton").PerformClick()
                    ' The UUIDs come from the GridControl's DataTable source, not from the
                    ' displayed cells.
                    uuids = DirectCast(Find(Of GridControl)(window, "InvoicesGridControl").DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("UUID"))).ToList()
                End Sub)
            Assert.Equal({uuid}, uuids)
            Dim texts = InPendingList(
                Sub(window)
                    ClickOn(window, deleted, "Eliminar")
                    Assert.Equal({kept}, Listed(window))
                End Sub)
            Assert.Equal({String.Format("¿Desea eliminar la prefactura {0}?", deleted)}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub NewOpensAnEmptyCaptureWhenAPreInvoiceHasTheBookIdOfTheSeries()
        Using New FreshDatabase()
            Prepare()
            ' Captures go on until a pre-invoice id reaches series A's BookId.
            Dim book = New CLS_SerieBAL().GetSeries().Single(Function(s) s.Serie = "A").BookId
            ' The loop ends with the first capture whose id is at least the book id.
            Do While CapturePreInvoice() < book
            Loop
            Dim rfc As String = Nothing
            Dim texts = InPendingList(
                Sub(window)
                    If TypeOf window Is xCPC500010 Then
                        Assert.Contains(book, Listed(window))
                        Click(window, "Nuevo")
                    ElseIf TypeOf window Is xCPC110010 Then
                        PickSeries(window, "A")
                    ElseIf TypeOf window Is CartaPorte.Forms.CartaPorteForm Then
                        Activate(window)
                        rfc = Find(Of TextBox)(window, "RFCReceptorButtonEdit").Text
                        ' Not Close: a receiver RFC missing from the client catalog would keep the window open.
                        window.DialogResult = DialogResult.Cancel
                    Else
                        Click(window, "Aceptar") ' transport type 01 - Autotransporte
                    End If
                End Sub)
            Assert.Empty(texts)
            ' An empty receiver RFC shows that the capture opened empty instead of loading the
            ' listed pre-invoice with that id.
            Assert.Equal("", rfc)
        End Using
    End Sub

    <Fact>
    Public Sub TransportCodeTakesEachSpellingOfTheFourModes()
        Using New FreshDatabase()
            ' An accepted code goes on to the series picker, which finds no series here.
            For Each code In {"1", "01", "AT", "AUT", "2", "02", "TM", "MAR", "3", "03", "TA", "AER", "4", "04", "TF", "FER"}
                Assert.Equal({"No existen series configuradas para esta operación."}, Answering(Cpaf(code), onWindow:=Sub(window) Assert.IsType(Of xCPC110010)(window)))
            Next
            ' Refused: lower or mixed case, out-of-range numbers, extra zeros, a leading space,
            ' and an empty code.
            For Each code In {"at", "Aut", "0", "5", "001", " 01", ""}
                Assert.Equal({"Tipo de transporte incorrecto, se esperaba:" & Modes}, Answering(Cpaf(code)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SeriesPickerOffersInvoiceAndTransferSeriesAndNeedsOneChosen()
        Using New FreshDatabase()
            SaveCompany()
            SaveGeneralConfig()
            AddSeries("E", 2)
            ' A credit-note series only: nothing is offered, and Aceptar asks for a series without closing.
            Assert.Equal({"No existen series configuradas para esta operación.", "Seleccione la serie."}, Answering(Cpaf("01"), onWindow:=
                Sub(window)
                    Click(window, "Aceptar")
                    ' The picker is still visible after Aceptar.
                    Assert.True(window.Visible)
                End Sub))
            AddSeries("CP", 5)
            AddSeries("A", 1)
            Dim offered As List(Of String) = Nothing
            Answering(Cpaf("01"), onWindow:=Sub(window) offered = Find(Of ComboBox)(window, "SerieComboBox").Items.Cast(Of CLS_SerieInfo)().Select(Function(s) s.Serie).ToList())
            ' Offered in name order, A before CP, though CP was added first; series E is left out.
            Assert.Equal({"A", "CP"}, offered)
        End Using
    End Sub

End Class
