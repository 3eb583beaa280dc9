' Stand-in for the host ERP: the EVRERA helper library (lookup dialog, text helpers, background
' tasks, loading overlay, SQL connection strings, global configuration).
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Threading
Imports LORVAVEX.StandIn

Namespace LORVAVEX.EVRERA

    Public NotInheritable Class Funciones

        ''' <summary>Modal lookup over dt: the user filters, picks a row and gets it back (Nothing on cancel).</summary>
        Public Shared Function ayudaF4x_(dt As DataTable, filter As String, title As String,
                                         col1 As String, cap1 As String, col2 As String, cap2 As String,
                                         col3 As String, cap3 As String, col4 As String, cap4 As String) As DataRow
            If dt Is Nothing Then Return Nothing
            Dim pairs As New List(Of KeyValuePair(Of String, String))
            For Each p In {New KeyValuePair(Of String, String)(col1, cap1), New KeyValuePair(Of String, String)(col2, cap2),
                           New KeyValuePair(Of String, String)(col3, cap3), New KeyValuePair(Of String, String)(col4, cap4)}
                If Not String.IsNullOrEmpty(p.Key) AndAlso dt.Columns.Contains(p.Key) Then pairs.Add(p)
            Next
            If pairs.Count = 0 Then
                For Each c As DataColumn In dt.Columns
                    pairs.Add(New KeyValuePair(Of String, String)(c.ColumnName, c.ColumnName))
                Next
            End If
            Using dlg As New LookupDialog(dt, filter, title, pairs)
                Return If(dlg.ShowDialog(Form.ActiveForm) = DialogResult.OK, dlg.SelectedRow, Nothing)
            End Using
        End Function

        ''' <summary>Keeps letters, digits and the underscore (characters allowed in SQL object names).</summary>
        Public Shared Function RemoveSpecialCharacters(s As String) As String
            If s Is Nothing Then Return ""
            Return Regex.Replace(s, "[^A-Za-z0-9_]", "")
        End Function

    End Class

End Namespace

Namespace LORVAVEX.EVRERA.BackgroundTask

    Public Class CLS_BackgroundResponseInfo
        Public Property StepCustom As String = ""
        Public Property Obj As Object
        Public Property MssgGral As String = ""
        Public Property MssgDet As String = ""
        Public Property IntValue As Integer
        Public Property TableValue As DataTable
    End Class

    Public Class CLS_BackgroundResponse
        Inherits EventArgs

        Public Sub New(info As CLS_BackgroundResponseInfo)
            Response = info
        End Sub

        Public ReadOnly Property Response As CLS_BackgroundResponseInfo
    End Class

    ''' <summary>Runs a worker thread and raises its callbacks on the UI thread.</summary>
    Public Class CLS_BackgroundCallBack
        Private ReadOnly _ui As New UiMarshal()
        Private _thread As Thread

        Public Event GralCallBack(sender As Object, e As CLS_BackgroundResponse)

        Public ReadOnly Property ThreadToRun As Thread
            Get
                Return _thread
            End Get
        End Property

        Public Sub RunMethod(worker As Thread)
            _ui.Capture()
            _thread = worker
            worker.IsBackground = True
            worker.Start()
        End Sub

        Public Sub FireEvent(info As CLS_BackgroundResponseInfo)
            _ui.Run(Sub() RaiseEvent GralCallBack(Me, New CLS_BackgroundResponse(info)))
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.EVRERA.Controls

    ''' <summary>Overlay over a control with a caption, a description and a progress bar.</summary>
    Public Class CTRL_LoadingSplash
        Public Enum eLoadingType
            Circle
        End Enum

        Private ReadOnly _overlay As LoadingOverlay

        Public Sub New(owner As Control, type As eLoadingType)
            _overlay = New LoadingOverlay(owner)
        End Sub

        Public Sub Show(caption As String, description As String)
            _overlay.Show(caption, description)
        End Sub

        Public Sub Hide()
            _overlay.Hide()
        End Sub

        Public Sub SetDescription(text As String)
            _overlay.SetDescription(text)
        End Sub

        Public Sub SetProgressValue(percent As Integer)
            _overlay.SetProgressValue(percent)
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.EVRERA.DataAccess

    Public NotInheritable Class SqlHelper
        ''' <summary>SQL Server connection string of a project database.</summary>
        Public Shared Function BuildSQLConnectionString(server As String, user As String, password As String, database As String) As String
            Dim b As New SqlConnectionStringBuilder With {.DataSource = If(server, ""), .InitialCatalog = If(database, ""),
                                                          .UserID = If(user, ""), .Password = If(password, "")}
            Return b.ConnectionString
        End Function
    End Class

End Namespace

Namespace LORVAVEX.EVRERA.[GLOBAL]

    ''' <summary>Licence data of the running installation: the stand-in has no licence, so no serial is set.</summary>
    Public NotInheritable Class CONFIG
        Public Shared Property LicenseCode As String = ""
        Public Shared Property LicenseSerial As String = ""
        Public Shared Property ProjectCode As Integer
    End Class

End Namespace

Namespace LORVAVEX.StandIn

    ''' <summary>Raises callbacks on the thread that owns the windows (captured on creation or start).</summary>
    Friend NotInheritable Class UiMarshal
        Private _context As SynchronizationContext
        Private _threadId As Integer

        Public Sub New()
            Capture()
        End Sub

        Public Sub Capture()
            Dim c = SynchronizationContext.Current
            If TypeOf c Is WindowsFormsSynchronizationContext Then
                _context = c
                _threadId = Thread.CurrentThread.ManagedThreadId
            End If
        End Sub

        Public Sub Run(action As Action)
            If _context IsNot Nothing AndAlso Thread.CurrentThread.ManagedThreadId <> _threadId Then
                _context.Send(Sub(state) action(), Nothing)
            Else
                action()
            End If
        End Sub
    End Class

    ''' <summary>The panel CTRL_LoadingSplash lays over its owner.</summary>
    Friend NotInheritable Class LoadingOverlay
        Private ReadOnly _owner As Control
        Private _panel As Panel
        Private _caption As Label
        Private _description As Label
        Private _bar As ProgressBar

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Private Sub Ensure()
            If _panel IsNot Nothing Then Return
            _panel = New Panel With {.Size = New Size(340, 100), .BorderStyle = BorderStyle.FixedSingle, .BackColor = SystemColors.Window,
                                     .Anchor = AnchorStyles.None, .Visible = False}
            _caption = New Label With {.Location = New Point(10, 8), .Size = New Size(318, 20), .Font = New Font(Control.DefaultFont, FontStyle.Bold)}
            _description = New Label With {.Location = New Point(10, 32), .Size = New Size(318, 20)}
            _bar = New ProgressBar With {.Location = New Point(10, 60), .Size = New Size(318, 22), .Minimum = 0, .Maximum = 100}
            _panel.Controls.AddRange(New Control() {_caption, _description, _bar})
            _owner.Controls.Add(_panel)
        End Sub

        Public Sub Show(caption As String, description As String)
            Ensure()
            _caption.Text = If(caption, "")
            _description.Text = If(description, "")
            _panel.Location = New Point(Math.Max(0, (_owner.ClientSize.Width - _panel.Width) \ 2), Math.Max(0, (_owner.ClientSize.Height - _panel.Height) \ 2))
            _panel.Visible = True
            _panel.BringToFront()
            _panel.Refresh()
        End Sub

        Public Sub Hide()
            If _panel IsNot Nothing Then _panel.Visible = False
        End Sub

        Public Sub SetDescription(text As String)
            Ensure()
            _description.Text = If(text, "")
            _description.Refresh()
        End Sub

        Public Sub SetProgressValue(percent As Integer)
            Ensure()
            _bar.Value = Math.Max(0, Math.Min(100, percent))
            _bar.Refresh()
        End Sub
    End Class

    ''' <summary>The F4 lookup window of EVRERA.Funciones.ayudaF4x_.</summary>
    Friend NotInheritable Class LookupDialog
        Inherits Form

        Private ReadOnly _view As DataView
        Private ReadOnly _columns As List(Of KeyValuePair(Of String, String))
        Private ReadOnly _filter As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False,
            .AutoGenerateColumns = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

        Public Property SelectedRow As DataRow

        Public Sub New(dt As DataTable, filter As String, title As String, columns As List(Of KeyValuePair(Of String, String)))
            Text = If(title, "")
            Size = New Size(640, 420)
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False
            KeyPreview = True
            _columns = columns
            _view = New DataView(dt)
            For Each c In columns
                _grid.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = c.Key, .Name = c.Key,
                                                                      .HeaderText = If(String.IsNullOrEmpty(c.Value), c.Key, c.Value)})
            Next
            _grid.DataSource = _view
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
            Dim cancelBtn As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim acceptBtn As New Button With {.Text = "Aceptar"}
            buttons.Controls.AddRange(New Control() {cancelBtn, acceptBtn})
            Controls.AddRange(New Control() {_grid, _filter, buttons})
            CancelButton = cancelBtn
            AddHandler acceptBtn.Click, Sub() Accept()
            AddHandler _grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Accept()
            AddHandler _filter.TextChanged, Sub() ApplyFilter()
            AddHandler KeyDown, AddressOf OnKey
            _filter.Text = If(filter, "").Trim()
            ApplyFilter()
            ActiveControl = _filter
        End Sub

        Private Sub ApplyFilter()
            Dim text = _filter.Text.Trim()
            If text = "" Then
                _view.RowFilter = ""
                Return
            End If
            Dim pattern = Regex.Replace(text, "[\[\]\*%]", "[$0]").Replace("'", "''")
            Dim parts As New List(Of String)
            For Each c In _columns
                parts.Add(String.Format("CONVERT([{0}], 'System.String') LIKE '%{1}%'", c.Key.Replace("]", "\]"), pattern))
            Next
            _view.RowFilter = String.Join(" OR ", parts)
        End Sub

        Private Sub OnKey(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                Accept()
            ElseIf e.KeyCode = Keys.Down AndAlso _filter.Focused AndAlso _grid.Rows.Count > 0 Then
                e.Handled = True
                _grid.Focus()
            End If
        End Sub

        Private Sub Accept()
            Dim rowView = If(_grid.CurrentRow IsNot Nothing, TryCast(_grid.CurrentRow.DataBoundItem, DataRowView), Nothing)
            If rowView Is Nothing AndAlso _view.Count = 1 Then rowView = _view(0)
            If rowView Is Nothing Then Return
            SelectedRow = rowView.Row
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
