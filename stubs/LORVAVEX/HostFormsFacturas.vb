' Stand-in for the host ERP's e-invoicing screens (…Satelites.Dalvatix.eFacturasWinForms xFEC…). Those
' whose data the module reads later edit the Dalvatix tables of DalvatixDb.vb as simple rows:
' series (xFEC240012), folio ranges (xFEC260010), certificates (xFEC230011 list, xFEC230110 add);
' the interface configuration (xFEC640110) edits the host-only switches of CoreFoundationDalvatix.vb.
' The others are plain windows.
Imports LORVAVEX.StandIn
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects
Imports LORVAVEX.MINETRA.Satelites.Dalvatix.EntityObjects.Complementos

Namespace LORVAVEX.MINETRA.Satelites.Dalvatix.eFacturasWinForms

    Friend Module PlainWindow
        Friend Sub SetupPlainWindow(f As Form, title As String)
            f.Text = title
            f.Size = New Size(820, 520)
            f.StartPosition = FormStartPosition.CenterParent
        End Sub
    End Module

    ''' <summary>Series: name, operation type (1 ingreso … 5 traslado) and whether it skips invoicing.
    ''' Every series keeps its pre-invoices in the book of the DalvatixOperacion table.</summary>
    Public Class xFEC240012
        Inherits Form

        Public Sub New()
            SetupPlainWindow(Me, "Series")
            DalvatixDb.EnsureTables()
            Dim editor As New RowsEditor("DalvatixSerie", "Id", "SELECT Id, Serie, OperationType, OmitirFactura FROM DalvatixSerie ORDER BY Serie")
            editor.Fixed("BookId") = BookStore.Register("DalvatixOperacion", Nothing)
            Dim types As New DataTable
            types.Columns.Add("Value", GetType(Long))
            types.Columns.Add("Name", GetType(String))
            types.Rows.Add(1L, "Ingreso")
            types.Rows.Add(2L, "Nota de crédito")
            types.Rows.Add(3L, "Solo traslados")
            types.Rows.Add(4L, "Mibelix")
            types.Rows.Add(5L, "Traslado (Carta Porte)")
            editor.Choices("OperationType", types, "Value", "Name")
            editor.RowError = Function(r)
                                  If IsDBNull(r("Serie")) OrElse CStr(r("Serie")).Trim() = "" Then Return "Capture el nombre de la serie."
                                  If IsDBNull(r("OperationType")) Then Return String.Format("Seleccione el tipo de operación de la serie {0}.", r("Serie"))
                                  If IsDBNull(r("OmitirFactura")) Then r("OmitirFactura") = False
                                  Return ""
                              End Function
            Controls.Add(editor)
        End Sub

    End Class

    ''' <summary>Folio ranges per series; the next folio starts at the first one of the range.</summary>
    Public Class xFEC260010
        Inherits Form

        Public Sub New()
            SetupPlainWindow(Me, "Control de folios")
            DalvatixDb.EnsureTables()
            Dim editor As New RowsEditor("DalvatixFolio", "Id", "SELECT Id, SerieId, FolioInicial, FolioFinal, FolioSiguiente FROM DalvatixFolio ORDER BY SerieId, FolioInicial")
            editor.Choices("SerieId", DalvatixDb.Query("SELECT Id, Serie FROM DalvatixSerie ORDER BY Serie"), "Id", "Serie")
            editor.RowError = Function(r)
                                  If IsDBNull(r("SerieId")) Then Return "Seleccione la serie del rango de folios."
                                  If IsDBNull(r("FolioInicial")) OrElse IsDBNull(r("FolioFinal")) OrElse CLng(r("FolioInicial")) <= 0 OrElse CLng(r("FolioFinal")) < CLng(r("FolioInicial")) Then
                                      Return "El rango de folios debe ir de un folio inicial mayor a cero a un folio final igual o mayor."
                                  End If
                                  If Not IsDBNull(r("FolioSiguiente")) AndAlso (CLng(r("FolioSiguiente")) < CLng(r("FolioInicial")) OrElse CLng(r("FolioSiguiente")) > CLng(r("FolioFinal")) + 1) Then
                                      Return "El folio siguiente debe estar dentro del rango."
                                  End If
                                  Return ""
                              End Function
            Controls.Add(editor)
        End Sub

    End Class

    ''' <summary>Certificates (CSD): list, add (xFEC230110), activate/deactivate, delete.</summary>
    Public Class xFEC230011
        Inherits Form

        Public Sub New()
            SetupPlainWindow(Me, "Certificados")
            DalvatixDb.EnsureTables()
            Dim editor As New RowsEditor("DalvatixCertificado", "Id", "SELECT Id, SerialNumber, RFC, Nombre, ValidFrom, ValidTo, Active FROM DalvatixCertificado ORDER BY Id")
            For Each c As DataGridViewColumn In editor.Grid.Columns
                c.ReadOnly = c.Name <> "Active"
            Next
            editor.AddRow = Sub()
                                Using f As New xFEC230110
                                    If f.ShowDialog(Me) = DialogResult.OK Then editor.Reload()
                                End Using
                            End Sub
            Controls.Add(editor)
        End Sub

    End Class

    ''' <summary>Adds a certificate from its .cer file.</summary>
    Public Class xFEC230110
        Inherits Form

        Private ReadOnly _path As New TextBox With {.Dock = DockStyle.Fill}

        Public Sub New()
            SetupPlainWindow(Me, "Agregar certificado")
            Size = New Size(560, 140)
            Dim browse As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 40}
            Dim save As New Button With {.Text = "Guardar", .Dock = DockStyle.Bottom}
            Dim row As New Panel With {.Dock = DockStyle.Top, .Height = 26, .Padding = New Padding(4)}
            row.Controls.Add(_path)
            row.Controls.Add(browse)
            row.Controls.Add(New Label With {.Text = "Certificado (.cer)", .Dock = DockStyle.Left, .AutoSize = True})
            Controls.Add(row)
            Controls.Add(save)
            AddHandler browse.Click, Sub()
                                         Using dialog As New OpenFileDialog With {.Filter = "Certificado (*.cer)|*.cer|Todos (*.*)|*.*"}
                                             If dialog.ShowDialog(Me) = DialogResult.OK Then _path.Text = dialog.FileName
                                         End Using
                                     End Sub
            AddHandler save.Click, AddressOf SaveCertificate
        End Sub

        Private Sub SaveCertificate(sender As Object, e As EventArgs)
            Try
                If Not System.IO.File.Exists(_path.Text.Trim()) Then Throw New Exception("Seleccione el archivo .cer del certificado.")
                Dim id = DalvatixDb.AddCertificado(System.IO.File.ReadAllBytes(_path.Text.Trim()))
                Dim r = DalvatixDb.Query("SELECT SerialNumber, ValidFrom, ValidTo FROM DalvatixCertificado WHERE Id = @p0", id).Rows(0)
                MessageBox.Show(String.Format("Certificado {0} agregado, vigente del {1:d} al {2:d}.", r("SerialNumber"), r("ValidFrom"), r("ValidTo")), "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DialogResult = DialogResult.OK
            Catch ex As Exception
                MessageBox.Show(String.Format("Agregar certificado: {0}", ex.Message), "Información", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

    End Class

    ''' <summary>SAT certificate list (plain window).</summary>
    Public Class xFEC230210
        Inherits Form
        Public Sub New()
            SetupPlainWindow(Me, "Certificados publicados por el SAT")
        End Sub
    End Class

    ''' <summary>Interface configuration: the host-only switches of the general configuration (one row of
    ''' host_DalvatixConfig), e.g. IdGuardataProject, the Id of a registered project (CLS_Project).</summary>
    Public Class xFEC640110
        Inherits Form
        Public Sub New()
            SetupPlainWindow(Me, "Configuración de interfase")
            LORVAVEX.MINETRA.CoreFoundation.eBook.BusinessLayer.Dalvatix.CLS_GeneralConfigBAL.EnsureHostConfig()
            Dim editor As New RowsEditor("host_DalvatixConfig", "rowid", "SELECT rowid, * FROM host_DalvatixConfig")
            editor.RowError = Function(r)
                                  For Each c As DataColumn In r.Table.Columns
                                      If IsDBNull(r(c)) AndAlso c.ColumnName <> "rowid" Then r(c) = If(c.DataType Is GetType(String), CObj(""), 0)
                                  Next
                                  Return ""
                              End Function
            Controls.Add(editor)
        End Sub
    End Class

    ''' <summary>Mail templates (plain window).</summary>
    Public Class xFEC220012
        Inherits Form
        Public Property UrlDocumentation As String
        Public Sub New()
            SetupPlainWindow(Me, "Plantillas de correo")
        End Sub
    End Class

    ''' <summary>Mail-template rules (plain window).</summary>
    Public Class xFEC840010
        Inherits Form
        Public Sub New()
            SetupPlainWindow(Me, "Reglas de plantillas de correo")
        End Sub
    End Class

    ''' <summary>Print templates (plain window).</summary>
    Public Class xFEC530011
        Inherits Form
        Public Sub New()
            SetupPlainWindow(Me, "Plantillas de impresión")
        End Sub
    End Class

    ''' <summary>Print rules (plain window).</summary>
    Public Class xFEC710010
        Inherits Form
        Public Sub New()
            SetupPlainWindow(Me, "Reglas de impresión")
        End Sub
    End Class

    ''' <summary>Follow-up of a multiple payment: lists the paid operations and the extra payment data.</summary>
    Public Class xFEC1130012
        Inherits Form

        Public Property PagoInfoExtra As List(Of String)
        Public Property PF_SucursalInfo As CLS_SurcursalInfo
        Public Property InitialPag As CLS_Pago
        Public Property OperacionList As List(Of CLS_OperacionInfo)
        Public Property Auto_OperacionList As List(Of CLS_OperacionInfo)

        Public Sub New()
            SetupPlainWindow(Me, "Seguimiento del pago")
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim list As New ListBox With {.Dock = DockStyle.Fill}
            For Each op In If(OperacionList, New List(Of CLS_OperacionInfo))
                list.Items.Add(String.Format("{0}-{1}  {2}  {3:N2}", op.FolioSerie, op.FolioNumber, op.Receptor.Rfc, op.GranTotal))
            Next
            For Each line In If(PagoInfoExtra, New List(Of String))
                list.Items.Add(line)
            Next
            Controls.Add(list)
        End Sub

    End Class

End Namespace
