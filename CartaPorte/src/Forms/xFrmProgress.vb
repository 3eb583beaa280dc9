Namespace Forms
''' <summary>
''' Progress of the table check (CHK): the steps of the progress table (Paso, Estatus, Mensaje),
''' the step in course in MessageLabelControl and the share of finished steps in the bar. The
''' check runs on the UI thread, so every change of the table repaints at once.
''' </summary>
Public Class xFrmProgress
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents MessageLabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' WithEvents is needed so that every change to a row of the caller's table raises
    ''' Pasos_RowChanged.
    ''' </summary>
    Private WithEvents Pasos As DataTable

    Public Sub New(progressTable As DataTable)
        InitializeComponent()
        ' The same table instance is watched and bound to the grid, so rows the caller changes
        ' later show up here.
        Pasos = progressTable
        GridControl1.DataSource = progressTable
    End Sub

    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MessageLabelControl = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.MessageLabelControl.AutoSize = False
        Me.MessageLabelControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabelControl.Name = "MessageLabelControl"
        Me.MessageLabelControl.Size = New System.Drawing.Size(520, 24)
        Me.MessageLabelControl.Text = "Verificando tablas..."
        Me.ProgressBarControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(520, 22)
        Me.ClientSize = New System.Drawing.Size(520, 320)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.MessageLabelControl)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.Name = "xFrmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verificación de tablas"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Sub Pasos_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles Pasos.RowChanged
        ' A step counts as finished when its status is neither "Pendiente" nor "Procesando". For
        ' example, 3 of 10 gives 3*100\10 = 30, and an empty table gives 0.
        Dim terminados = Pasos.Rows.Cast(Of DataRow).Count(Function(r) Not {"Pendiente", "Procesando"}.Contains(Convert.ToString(r("Estatus"))))
        ProgressBarControl1.EditValue = If(Pasos.Rows.Count = 0, 0, terminados * 100 \ Pasos.Rows.Count)
        ' Trim drops the trailing space when Mensaje is empty.
        MessageLabelControl.Text = String.Format("{0}: {1} {2}", e.Row("Paso"), e.Row("Estatus"), e.Row("Mensaje")).Trim()
        GridView1.RefreshData()
        Refresh()
    End Sub

End Class
End Namespace
