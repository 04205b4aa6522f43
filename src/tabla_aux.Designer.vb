<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tabla_aux
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdCapas = New System.Windows.Forms.DataGridView()
        CType(Me.grdCapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdCapas
        '
        Me.grdCapas.AllowUserToAddRows = False
        Me.grdCapas.ColumnCount = 6
        Me.grdCapas.Columns(0).HeaderText = "Elemento"
        Me.grdCapas.Columns(1).HeaderText = "Espesor (mm)"
        Me.grdCapas.Columns(2).HeaderText = "Lambda"
        Me.grdCapas.Columns(3).HeaderText = "h interior"
        Me.grdCapas.Columns(4).HeaderText = "h exterior"
        Me.grdCapas.Columns(5).HeaderText = "Material"
        Me.grdCapas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCapas.Name = "grdCapas"
        Me.grdCapas.ReadOnly = True
        '
        'tabla_aux
        '
        Me.ClientSize = New System.Drawing.Size(640, 200)
        Me.Controls.Add(Me.grdCapas)
        Me.Name = "tabla_aux"
        Me.Text = "Capas del cerramiento"
        CType(Me.grdCapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdCapas As System.Windows.Forms.DataGridView
End Class
