<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents txtU As System.Windows.Forms.TextBox
    Friend WithEvents txtAdmitancia As System.Windows.Forms.TextBox
    Friend WithEvents txtDecremento As System.Windows.Forms.TextBox
    Friend WithEvents txtLag As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRsi As System.Windows.Forms.TextBox
    Friend WithEvents txtRse As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnOpciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miIdioma As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miUnidades As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnCTE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAyuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnacerca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblminimizar As System.Windows.Forms.Label
    Friend WithEvents lblcerrar As System.Windows.Forms.Label
    Friend WithEvents lbltitulo As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtU = New System.Windows.Forms.TextBox
        Me.txtAdmitancia = New System.Windows.Forms.TextBox
        Me.txtDecremento = New System.Windows.Forms.TextBox
        Me.txtLag = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRsi = New System.Windows.Forms.TextBox
        Me.txtRse = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnCTE = New System.Windows.Forms.ToolStripMenuItem
        Me.mnOpciones = New System.Windows.Forms.ToolStripMenuItem
        Me.miIdioma = New System.Windows.Forms.ToolStripMenuItem
        Me.miUnidades = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAyuda = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuso = New System.Windows.Forms.ToolStripMenuItem
        Me.mnacerca = New System.Windows.Forms.ToolStripMenuItem
        Me.lblminimizar = New System.Windows.Forms.Label
        Me.lblcerrar = New System.Windows.Forms.Label
        Me.lbltitulo = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtU
        '
        Me.txtU.Location = New System.Drawing.Point(142, 23)
        Me.txtU.Name = "txtU"
        Me.txtU.Size = New System.Drawing.Size(37, 20)
        Me.txtU.TabIndex = 5
        '
        'txtAdmitancia
        '
        Me.txtAdmitancia.Location = New System.Drawing.Point(142, 49)
        Me.txtAdmitancia.Name = "txtAdmitancia"
        Me.txtAdmitancia.Size = New System.Drawing.Size(37, 20)
        Me.txtAdmitancia.TabIndex = 6
        '
        'txtDecremento
        '
        Me.txtDecremento.Location = New System.Drawing.Point(142, 75)
        Me.txtDecremento.Name = "txtDecremento"
        Me.txtDecremento.Size = New System.Drawing.Size(37, 20)
        Me.txtDecremento.TabIndex = 7
        '
        'txtLag
        '
        Me.txtLag.Location = New System.Drawing.Point(142, 101)
        Me.txtLag.Name = "txtLag"
        Me.txtLag.Size = New System.Drawing.Size(37, 20)
        Me.txtLag.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "U (W/m2 · °C):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Admitancia (W/m2 · °C):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Factor de decremento:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Desfase (horas):"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtLag)
        Me.GroupBox2.Controls.Add(Me.txtDecremento)
        Me.GroupBox2.Controls.Add(Me.txtAdmitancia)
        Me.GroupBox2.Controls.Add(Me.txtU)
        Me.GroupBox2.Location = New System.Drawing.Point(190, 44)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(189, 129)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "IdCalculos"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(28, 137)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(147, 71)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "IdCalcular"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Rsi:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Rse:"
        '
        'txtRsi
        '
        Me.txtRsi.Location = New System.Drawing.Point(42, 23)
        Me.txtRsi.Name = "txtRsi"
        Me.txtRsi.Size = New System.Drawing.Size(35, 20)
        Me.txtRsi.TabIndex = 1
        '
        'txtRse
        '
        Me.txtRse.Location = New System.Drawing.Point(42, 53)
        Me.txtRse.Name = "txtRse"
        Me.txtRse.Size = New System.Drawing.Size(35, 20)
        Me.txtRse.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRse)
        Me.GroupBox1.Controls.Add(Me.txtRsi)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(147, 87)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IdDatosEntrada"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(83, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "(m2·°C/W)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(83, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "(m2·°C/W)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnCTE, Me.mnOpciones, Me.mnAyuda})
        Me.MenuStrip1.Location = New System.Drawing.Point(104, 1)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(242, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnCTE
        '
        Me.mnCTE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnCTE.ForeColor = System.Drawing.Color.Black
        Me.mnCTE.Name = "mnCTE"
        Me.mnCTE.Size = New System.Drawing.Size(95, 20)
        Me.mnCTE.Text = "Abrir archivo del..."
        '
        'mnOpciones
        '
        Me.mnOpciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnOpciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miIdioma, Me.miUnidades})
        Me.mnOpciones.ForeColor = System.Drawing.Color.Black
        Me.mnOpciones.Name = "mnOpciones"
        Me.mnOpciones.Size = New System.Drawing.Size(80, 20)
        Me.mnOpciones.Text = "Opciones"
        '
        'miIdioma
        '
        Me.miIdioma.Name = "miIdioma"
        Me.miIdioma.Size = New System.Drawing.Size(128, 22)
        Me.miIdioma.Text = "RValaislamiento"
        '
        'miUnidades
        '
        Me.miUnidades.Name = "miUnidades"
        Me.miUnidades.Size = New System.Drawing.Size(128, 22)
        Me.miUnidades.Text = "RCapaAire"
        '
        'mnAyuda
        '
        Me.mnAyuda.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuso, Me.mnacerca})
        Me.mnAyuda.ForeColor = System.Drawing.Color.Black
        Me.mnAyuda.Name = "mnAyuda"
        Me.mnAyuda.Size = New System.Drawing.Size(59, 20)
        Me.mnAyuda.Text = "IdAyuda"
        '
        'mnuso
        '
        Me.mnuso.Name = "mnuso"
        Me.mnuso.Size = New System.Drawing.Size(179, 22)
        Me.mnuso.Text = "IdUtilizar"
        '
        'mnacerca
        '
        Me.mnacerca.Name = "mnacerca"
        Me.mnacerca.Size = New System.Drawing.Size(179, 22)
        Me.mnacerca.Text = "IdAcercaDe"
        '
        'lblminimizar
        '
        Me.lblminimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblminimizar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.lblminimizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblminimizar.Location = New System.Drawing.Point(370, 1)
        Me.lblminimizar.Name = "lblminimizar"
        Me.lblminimizar.Size = New System.Drawing.Size(20, 24)
        Me.lblminimizar.TabIndex = 7
        Me.lblminimizar.Text = "_"
        Me.lblminimizar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblcerrar
        '
        Me.lblcerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.lblcerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcerrar.Location = New System.Drawing.Point(389, 1)
        Me.lblcerrar.Name = "lblcerrar"
        Me.lblcerrar.Size = New System.Drawing.Size(16, 24)
        Me.lblcerrar.TabIndex = 7
        Me.lblcerrar.Text = "x"
        Me.lblcerrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltitulo
        '
        Me.lbltitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbltitulo.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.lbltitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitulo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbltitulo.Location = New System.Drawing.Point(1, 1)
        Me.lbltitulo.Name = "lbltitulo"
        Me.lbltitulo.Size = New System.Drawing.Size(369, 24)
        Me.lbltitulo.TabIndex = 7
        Me.lbltitulo.Text = "Al ejecutar el programa, aquí aparecerá el nombre de fichero del CTE seleccionado"
        Me.lbltitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.BarraSuperior
        Me.ClientSize = New System.Drawing.Size(407, 232)
        Me.Controls.Add(Me.lblcerrar)
        Me.Controls.Add(Me.lblminimizar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbltitulo)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CTE2 seleccionado = "
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
