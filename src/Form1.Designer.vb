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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MaquinaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PararToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MemoriaRamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MemoriaDeParesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditorDeArchivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditorDeMemoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LimpiarConsolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox_control = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ProgressBar_reg2 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_reg1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_cache = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_pila = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_reg0 = New System.Windows.Forms.ProgressBar()
        Me.Label_reg2percent = New System.Windows.Forms.Label()
        Me.ProgressBar_par = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar_memprog = New System.Windows.Forms.ProgressBar()
        Me.Label_cachepercent = New System.Windows.Forms.Label()
        Me.Label_pilapercent = New System.Windows.Forms.Label()
        Me.Label_reg1percent = New System.Windows.Forms.Label()
        Me.Label_reg0percent = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_parpercent = New System.Windows.Forms.Label()
        Me.Label_mempercent = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Timer_main = New System.Windows.Forms.Timer(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaquinaToolStripMenuItem, Me.EditarToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(578, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MaquinaToolStripMenuItem
        '
        Me.MaquinaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IniciarToolStripMenuItem, Me.PararToolStripMenuItem, Me.DebugToolStripMenuItem, Me.SalirToolStripMenuItem})
        Me.MaquinaToolStripMenuItem.Name = "MaquinaToolStripMenuItem"
        Me.MaquinaToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.MaquinaToolStripMenuItem.Text = "Maquina"
        '
        'IniciarToolStripMenuItem
        '
        Me.IniciarToolStripMenuItem.Name = "IniciarToolStripMenuItem"
        Me.IniciarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.IniciarToolStripMenuItem.Text = "Iniciar"
        '
        'PararToolStripMenuItem
        '
        Me.PararToolStripMenuItem.Name = "PararToolStripMenuItem"
        Me.PararToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.PararToolStripMenuItem.Text = "Parar"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MemoriaRamToolStripMenuItem, Me.MemoriaDeParesToolStripMenuItem, Me.RegistrosToolStripMenuItem})
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'MemoriaRamToolStripMenuItem
        '
        Me.MemoriaRamToolStripMenuItem.Name = "MemoriaRamToolStripMenuItem"
        Me.MemoriaRamToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.MemoriaRamToolStripMenuItem.Text = "Memoria ram"
        '
        'MemoriaDeParesToolStripMenuItem
        '
        Me.MemoriaDeParesToolStripMenuItem.Name = "MemoriaDeParesToolStripMenuItem"
        Me.MemoriaDeParesToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.MemoriaDeParesToolStripMenuItem.Text = "Memoria de pares"
        '
        'RegistrosToolStripMenuItem
        '
        Me.RegistrosToolStripMenuItem.Name = "RegistrosToolStripMenuItem"
        Me.RegistrosToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.RegistrosToolStripMenuItem.Text = "Registros"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.SalirToolStripMenuItem.Text = "Salir"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorDeArchivosToolStripMenuItem, Me.EditorDeMemoriaToolStripMenuItem, Me.TerminalToolStripMenuItem, Me.LimpiarConsolaToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.EditarToolStripMenuItem.Text = "Herramientas"
        '
        'EditorDeArchivosToolStripMenuItem
        '
        Me.EditorDeArchivosToolStripMenuItem.Name = "EditorDeArchivosToolStripMenuItem"
        Me.EditorDeArchivosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EditorDeArchivosToolStripMenuItem.Text = "Editor de archivos"
        '
        'EditorDeMemoriaToolStripMenuItem
        '
        Me.EditorDeMemoriaToolStripMenuItem.Name = "EditorDeMemoriaToolStripMenuItem"
        Me.EditorDeMemoriaToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EditorDeMemoriaToolStripMenuItem.Text = "Editor de memoria"
        '
        'TerminalToolStripMenuItem
        '
        Me.TerminalToolStripMenuItem.Name = "TerminalToolStripMenuItem"
        Me.TerminalToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.TerminalToolStripMenuItem.Text = "Consola"
        '
        'LimpiarConsolaToolStripMenuItem
        '
        Me.LimpiarConsolaToolStripMenuItem.Name = "LimpiarConsolaToolStripMenuItem"
        Me.LimpiarConsolaToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.LimpiarConsolaToolStripMenuItem.Text = "Limpiar consola"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 289)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(587, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.StatusStrip1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(578, 225)
        Me.Panel2.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.fondo_lineas_gris_05
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(24, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(554, 225)
        Me.Panel3.TabIndex = 4
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(554, 202)
        Me.Panel5.TabIndex = 4
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TextBox_control)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(342, 202)
        Me.Panel7.TabIndex = 4
        '
        'TextBox_control
        '
        Me.TextBox_control.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox_control.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_control.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_control.Font = New System.Drawing.Font("Utsaah", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_control.ForeColor = System.Drawing.Color.Navy
        Me.TextBox_control.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_control.MaxLength = 512767
        Me.TextBox_control.Multiline = True
        Me.TextBox_control.Name = "TextBox_control"
        Me.TextBox_control.ReadOnly = True
        Me.TextBox_control.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_control.Size = New System.Drawing.Size(342, 202)
        Me.TextBox_control.TabIndex = 2
        Me.TextBox_control.Text = "haxbox::V::0.1"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ProgressBar_reg2)
        Me.Panel6.Controls.Add(Me.ProgressBar_reg1)
        Me.Panel6.Controls.Add(Me.ProgressBar_cache)
        Me.Panel6.Controls.Add(Me.ProgressBar_pila)
        Me.Panel6.Controls.Add(Me.ProgressBar_reg0)
        Me.Panel6.Controls.Add(Me.Label_reg2percent)
        Me.Panel6.Controls.Add(Me.ProgressBar_par)
        Me.Panel6.Controls.Add(Me.ProgressBar_memprog)
        Me.Panel6.Controls.Add(Me.Label_cachepercent)
        Me.Panel6.Controls.Add(Me.Label_pilapercent)
        Me.Panel6.Controls.Add(Me.Label_reg1percent)
        Me.Panel6.Controls.Add(Me.Label_reg0percent)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label_parpercent)
        Me.Panel6.Controls.Add(Me.Label_mempercent)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(342, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(212, 202)
        Me.Panel6.TabIndex = 3
        Me.Panel6.Visible = False
        '
        'ProgressBar_reg2
        '
        Me.ProgressBar_reg2.ForeColor = System.Drawing.Color.OrangeRed
        Me.ProgressBar_reg2.Location = New System.Drawing.Point(110, 125)
        Me.ProgressBar_reg2.Name = "ProgressBar_reg2"
        Me.ProgressBar_reg2.Size = New System.Drawing.Size(97, 10)
        Me.ProgressBar_reg2.TabIndex = 1
        '
        'ProgressBar_reg1
        '
        Me.ProgressBar_reg1.ForeColor = System.Drawing.Color.OrangeRed
        Me.ProgressBar_reg1.Location = New System.Drawing.Point(3, 125)
        Me.ProgressBar_reg1.Name = "ProgressBar_reg1"
        Me.ProgressBar_reg1.Size = New System.Drawing.Size(97, 10)
        Me.ProgressBar_reg1.TabIndex = 1
        '
        'ProgressBar_cache
        '
        Me.ProgressBar_cache.Location = New System.Drawing.Point(3, 183)
        Me.ProgressBar_cache.Name = "ProgressBar_cache"
        Me.ProgressBar_cache.Size = New System.Drawing.Size(204, 10)
        Me.ProgressBar_cache.TabIndex = 1
        '
        'ProgressBar_pila
        '
        Me.ProgressBar_pila.Location = New System.Drawing.Point(3, 154)
        Me.ProgressBar_pila.Name = "ProgressBar_pila"
        Me.ProgressBar_pila.Size = New System.Drawing.Size(204, 10)
        Me.ProgressBar_pila.TabIndex = 1
        '
        'ProgressBar_reg0
        '
        Me.ProgressBar_reg0.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ProgressBar_reg0.ForeColor = System.Drawing.Color.OrangeRed
        Me.ProgressBar_reg0.Location = New System.Drawing.Point(3, 96)
        Me.ProgressBar_reg0.Name = "ProgressBar_reg0"
        Me.ProgressBar_reg0.Size = New System.Drawing.Size(204, 10)
        Me.ProgressBar_reg0.TabIndex = 1
        '
        'Label_reg2percent
        '
        Me.Label_reg2percent.AutoSize = True
        Me.Label_reg2percent.ForeColor = System.Drawing.Color.White
        Me.Label_reg2percent.Location = New System.Drawing.Point(174, 109)
        Me.Label_reg2percent.Name = "Label_reg2percent"
        Me.Label_reg2percent.Size = New System.Drawing.Size(33, 13)
        Me.Label_reg2percent.TabIndex = 0
        Me.Label_reg2percent.Text = "0.0 %"
        Me.Label_reg2percent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProgressBar_par
        '
        Me.ProgressBar_par.Location = New System.Drawing.Point(3, 62)
        Me.ProgressBar_par.Name = "ProgressBar_par"
        Me.ProgressBar_par.Size = New System.Drawing.Size(204, 15)
        Me.ProgressBar_par.TabIndex = 1
        '
        'ProgressBar_memprog
        '
        Me.ProgressBar_memprog.Location = New System.Drawing.Point(3, 26)
        Me.ProgressBar_memprog.Name = "ProgressBar_memprog"
        Me.ProgressBar_memprog.Size = New System.Drawing.Size(204, 15)
        Me.ProgressBar_memprog.TabIndex = 1
        '
        'Label_cachepercent
        '
        Me.Label_cachepercent.AutoSize = True
        Me.Label_cachepercent.ForeColor = System.Drawing.Color.White
        Me.Label_cachepercent.Location = New System.Drawing.Point(174, 167)
        Me.Label_cachepercent.Name = "Label_cachepercent"
        Me.Label_cachepercent.Size = New System.Drawing.Size(33, 13)
        Me.Label_cachepercent.TabIndex = 0
        Me.Label_cachepercent.Text = "0.0 %"
        Me.Label_cachepercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_pilapercent
        '
        Me.Label_pilapercent.AutoSize = True
        Me.Label_pilapercent.ForeColor = System.Drawing.Color.White
        Me.Label_pilapercent.Location = New System.Drawing.Point(174, 138)
        Me.Label_pilapercent.Name = "Label_pilapercent"
        Me.Label_pilapercent.Size = New System.Drawing.Size(33, 13)
        Me.Label_pilapercent.TabIndex = 0
        Me.Label_pilapercent.Text = "0.0 %"
        Me.Label_pilapercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_reg1percent
        '
        Me.Label_reg1percent.AutoSize = True
        Me.Label_reg1percent.ForeColor = System.Drawing.Color.White
        Me.Label_reg1percent.Location = New System.Drawing.Point(67, 109)
        Me.Label_reg1percent.Name = "Label_reg1percent"
        Me.Label_reg1percent.Size = New System.Drawing.Size(33, 13)
        Me.Label_reg1percent.TabIndex = 0
        Me.Label_reg1percent.Text = "0.0 %"
        Me.Label_reg1percent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_reg0percent
        '
        Me.Label_reg0percent.AutoSize = True
        Me.Label_reg0percent.ForeColor = System.Drawing.Color.White
        Me.Label_reg0percent.Location = New System.Drawing.Point(174, 80)
        Me.Label_reg0percent.Name = "Label_reg0percent"
        Me.Label_reg0percent.Size = New System.Drawing.Size(33, 13)
        Me.Label_reg0percent.TabIndex = 0
        Me.Label_reg0percent.Text = "0.0 %"
        Me.Label_reg0percent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(110, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Reg2"
        '
        'Label_parpercent
        '
        Me.Label_parpercent.AutoSize = True
        Me.Label_parpercent.ForeColor = System.Drawing.Color.White
        Me.Label_parpercent.Location = New System.Drawing.Point(174, 46)
        Me.Label_parpercent.Name = "Label_parpercent"
        Me.Label_parpercent.Size = New System.Drawing.Size(33, 13)
        Me.Label_parpercent.TabIndex = 0
        Me.Label_parpercent.Text = "0.0 %"
        Me.Label_parpercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_mempercent
        '
        Me.Label_mempercent.AutoSize = True
        Me.Label_mempercent.ForeColor = System.Drawing.Color.White
        Me.Label_mempercent.Location = New System.Drawing.Point(174, 10)
        Me.Label_mempercent.Name = "Label_mempercent"
        Me.Label_mempercent.Size = New System.Drawing.Size(33, 13)
        Me.Label_mempercent.TabIndex = 0
        Me.Label_mempercent.Text = "0.0 %"
        Me.Label_mempercent.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Cache de registros"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Pila de retorno"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(3, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Reg1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Reg0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Memoria de pares"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Memoria de programa"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 202)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Panel4.Size = New System.Drawing.Size(554, 23)
        Me.Panel4.TabIndex = 3
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox2.ForeColor = System.Drawing.Color.Navy
        Me.TextBox2.Location = New System.Drawing.Point(23, 1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(531, 21)
        Me.TextBox2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Image = My.Resources.Resources.arrow_right___copia
        Me.Button1.Location = New System.Drawing.Point(0, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(24, 225)
        Me.Panel1.TabIndex = 3
        '
        'Button12
        '
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button12.Image = My.Resources.Resources.page_white
        Me.Button12.Location = New System.Drawing.Point(0, 115)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(24, 23)
        Me.Button12.TabIndex = 6
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button11.Image = My.Resources.Resources.eye
        Me.Button11.Location = New System.Drawing.Point(0, 92)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(24, 23)
        Me.Button11.TabIndex = 5
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button10.Image = My.Resources.Resources.cross___copia
        Me.Button10.Location = New System.Drawing.Point(0, 202)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(24, 23)
        Me.Button10.TabIndex = 8
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button9.Image = My.Resources.Resources.control_stop___copia
        Me.Button9.Location = New System.Drawing.Point(0, 69)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 23)
        Me.Button9.TabIndex = 4
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button8.Image = My.Resources.Resources.control_pause___copia
        Me.Button8.Location = New System.Drawing.Point(0, 46)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(24, 23)
        Me.Button8.TabIndex = 3
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button7.Image = My.Resources.Resources.control_play___copia
        Me.Button7.Location = New System.Drawing.Point(0, 23)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 23)
        Me.Button7.TabIndex = 2
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button6.Image = My.Resources.Resources.application_osx_terminal___copia
        Me.Button6.Location = New System.Drawing.Point(0, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 23)
        Me.Button6.TabIndex = 1
        Me.Button6.Tag = "mostrar u ocultar consola"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Timer_main
        '
        Me.Timer_main.Interval = 5
        '
        'Button5
        '
        Me.Button5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button5.Image = My.Resources.Resources.cross___copia
        Me.Button5.Location = New System.Drawing.Point(0, 213)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 23)
        Me.Button5.TabIndex = 3
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button4.Image = My.Resources.Resources.control_stop___copia
        Me.Button4.Location = New System.Drawing.Point(0, 46)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 23)
        Me.Button4.TabIndex = 2
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button3.Image = My.Resources.Resources.control_pause___copia
        Me.Button3.Location = New System.Drawing.Point(0, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 23)
        Me.Button3.TabIndex = 1
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button2.Image = My.Resources.Resources.control_play___copia
        Me.Button2.Location = New System.Drawing.Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.fondo_lineas_gris_06
        Me.ClientSize = New System.Drawing.Size(578, 249)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "haxbox -control-"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MaquinaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TextBox_control As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Timer_main As System.Windows.Forms.Timer
    Friend WithEvents PararToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents IniciarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditorDeArchivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LimpiarConsolaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DebugToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoriaRamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemoriaDeParesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditorDeMemoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_memprog As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_mempercent As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_reg2 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar_reg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar_reg0 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_reg2percent As System.Windows.Forms.Label
    Friend WithEvents Label_reg1percent As System.Windows.Forms.Label
    Friend WithEvents Label_reg0percent As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_par As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_parpercent As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_pila As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_pilapercent As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_cache As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_cachepercent As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
