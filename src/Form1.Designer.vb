<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PB09 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mushroom = New System.Windows.Forms.ToolStripMenuItem()
        Me.FireFlower = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuperStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.IceFlower = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropellerMushroom = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniMushroom = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenguinSuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuperAcorn = New System.Windows.Forms.ToolStripMenuItem()
        Me.PAcorn = New System.Windows.Forms.ToolStripMenuItem()
        Me.Crown = New System.Windows.Forms.ToolStripMenuItem()
        Me.Nichts = New System.Windows.Forms.ToolStripMenuItem()
        Me.PB08 = New System.Windows.Forms.PictureBox()
        Me.PB07 = New System.Windows.Forms.PictureBox()
        Me.PB06 = New System.Windows.Forms.PictureBox()
        Me.PB05 = New System.Windows.Forms.PictureBox()
        Me.PB04 = New System.Windows.Forms.PictureBox()
        Me.PB03 = New System.Windows.Forms.PictureBox()
        Me.PB02 = New System.Windows.Forms.PictureBox()
        Me.PB01 = New System.Windows.Forms.PictureBox()
        Me.PB00 = New System.Windows.Forms.PictureBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btn_paste = New System.Windows.Forms.Button()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.btn_copy = New System.Windows.Forms.Button()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PB09, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PB08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "rp_savedata.dat"
        Me.OpenFileDialog1.Filter = "Mario-Savegame|rp_savedata.dat"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(93, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Info"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(569, 285)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 285)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Browse"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PB09)
        Me.GroupBox1.Controls.Add(Me.PB08)
        Me.GroupBox1.Controls.Add(Me.PB07)
        Me.GroupBox1.Controls.Add(Me.PB06)
        Me.GroupBox1.Controls.Add(Me.PB05)
        Me.GroupBox1.Controls.Add(Me.PB04)
        Me.GroupBox1.Controls.Add(Me.PB03)
        Me.GroupBox1.Controls.Add(Me.PB02)
        Me.GroupBox1.Controls.Add(Me.PB01)
        Me.GroupBox1.Controls.Add(Me.PB00)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(631, 94)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Inventory  (Right click to change)"
        '
        'PB09
        '
        Me.PB09.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB09.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB09.Enabled = False
        Me.PB09.Location = New System.Drawing.Point(566, 19)
        Me.PB09.Name = "PB09"
        Me.PB09.Size = New System.Drawing.Size(56, 56)
        Me.PB09.TabIndex = 24
        Me.PB09.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mushroom, Me.FireFlower, Me.SuperStar, Me.IceFlower, Me.PropellerMushroom, Me.MiniMushroom, Me.PenguinSuit, Me.SuperAcorn, Me.PAcorn, Me.Crown, Me.Nichts})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(193, 356)
        '
        'Mushroom
        '
        Me.Mushroom.Image = My.Resources.Resources._0
        Me.Mushroom.Name = "Mushroom"
        Me.Mushroom.Size = New System.Drawing.Size(192, 32)
        Me.Mushroom.Text = "Mushroom"
        Me.Mushroom.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'FireFlower
        '
        Me.FireFlower.Image = My.Resources.Resources._1
        Me.FireFlower.Name = "FireFlower"
        Me.FireFlower.Size = New System.Drawing.Size(192, 32)
        Me.FireFlower.Text = "Fire Flower"
        '
        'SuperStar
        '
        Me.SuperStar.Image = My.Resources.Resources._2
        Me.SuperStar.Name = "SuperStar"
        Me.SuperStar.Size = New System.Drawing.Size(192, 32)
        Me.SuperStar.Text = "Super Star"
        '
        'IceFlower
        '
        Me.IceFlower.Image = My.Resources.Resources._3
        Me.IceFlower.Name = "IceFlower"
        Me.IceFlower.Size = New System.Drawing.Size(192, 32)
        Me.IceFlower.Text = "Ice Flower"
        '
        'PropellerMushroom
        '
        Me.PropellerMushroom.Image = My.Resources.Resources._5
        Me.PropellerMushroom.Name = "PropellerMushroom"
        Me.PropellerMushroom.Size = New System.Drawing.Size(192, 32)
        Me.PropellerMushroom.Text = "Propeller Mushroom"
        '
        'MiniMushroom
        '
        Me.MiniMushroom.Image = My.Resources.Resources._6
        Me.MiniMushroom.Name = "MiniMushroom"
        Me.MiniMushroom.Size = New System.Drawing.Size(192, 32)
        Me.MiniMushroom.Text = "Mini Mushroom"
        '
        'PenguinSuit
        '
        Me.PenguinSuit.Image = My.Resources.Resources._7
        Me.PenguinSuit.Name = "PenguinSuit"
        Me.PenguinSuit.Size = New System.Drawing.Size(192, 32)
        Me.PenguinSuit.Text = "Penguin Suit"
        '
        'SuperAcorn
        '
        Me.SuperAcorn.Image = My.Resources.Resources._8
        Me.SuperAcorn.Name = "SuperAcorn"
        Me.SuperAcorn.Size = New System.Drawing.Size(192, 32)
        Me.SuperAcorn.Text = "Super Acorn"
        '
        'PAcorn
        '
        Me.PAcorn.Image = My.Resources.Resources._9
        Me.PAcorn.Name = "PAcorn"
        Me.PAcorn.Size = New System.Drawing.Size(192, 32)
        Me.PAcorn.Text = "P-Acorn"
        '
        'Crown
        '
        Me.Crown.Image = My.Resources.Resources._14
        Me.Crown.Name = "Crown"
        Me.Crown.Size = New System.Drawing.Size(192, 32)
        Me.Crown.Text = "Crown"
        '
        'Nichts
        '
        Me.Nichts.Name = "Nichts"
        Me.Nichts.Size = New System.Drawing.Size(192, 32)
        Me.Nichts.Text = "Nothing"
        '
        'PB08
        '
        Me.PB08.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB08.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB08.Enabled = False
        Me.PB08.Location = New System.Drawing.Point(504, 19)
        Me.PB08.Name = "PB08"
        Me.PB08.Size = New System.Drawing.Size(56, 56)
        Me.PB08.TabIndex = 23
        Me.PB08.TabStop = False
        '
        'PB07
        '
        Me.PB07.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB07.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB07.Enabled = False
        Me.PB07.Location = New System.Drawing.Point(442, 19)
        Me.PB07.Name = "PB07"
        Me.PB07.Size = New System.Drawing.Size(56, 56)
        Me.PB07.TabIndex = 22
        Me.PB07.TabStop = False
        '
        'PB06
        '
        Me.PB06.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB06.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB06.Enabled = False
        Me.PB06.Location = New System.Drawing.Point(380, 19)
        Me.PB06.Name = "PB06"
        Me.PB06.Size = New System.Drawing.Size(56, 56)
        Me.PB06.TabIndex = 21
        Me.PB06.TabStop = False
        '
        'PB05
        '
        Me.PB05.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB05.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB05.Enabled = False
        Me.PB05.Location = New System.Drawing.Point(318, 19)
        Me.PB05.Name = "PB05"
        Me.PB05.Size = New System.Drawing.Size(56, 56)
        Me.PB05.TabIndex = 20
        Me.PB05.TabStop = False
        '
        'PB04
        '
        Me.PB04.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB04.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB04.Enabled = False
        Me.PB04.Location = New System.Drawing.Point(256, 19)
        Me.PB04.Name = "PB04"
        Me.PB04.Size = New System.Drawing.Size(56, 56)
        Me.PB04.TabIndex = 19
        Me.PB04.TabStop = False
        '
        'PB03
        '
        Me.PB03.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB03.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB03.Enabled = False
        Me.PB03.Location = New System.Drawing.Point(194, 19)
        Me.PB03.Name = "PB03"
        Me.PB03.Size = New System.Drawing.Size(56, 56)
        Me.PB03.TabIndex = 18
        Me.PB03.TabStop = False
        '
        'PB02
        '
        Me.PB02.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB02.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB02.Enabled = False
        Me.PB02.Location = New System.Drawing.Point(132, 19)
        Me.PB02.Name = "PB02"
        Me.PB02.Size = New System.Drawing.Size(56, 56)
        Me.PB02.TabIndex = 17
        Me.PB02.TabStop = False
        '
        'PB01
        '
        Me.PB01.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB01.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB01.Enabled = False
        Me.PB01.Location = New System.Drawing.Point(70, 19)
        Me.PB01.Name = "PB01"
        Me.PB01.Size = New System.Drawing.Size(56, 56)
        Me.PB01.TabIndex = 16
        Me.PB01.TabStop = False
        '
        'PB00
        '
        Me.PB00.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PB00.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PB00.Enabled = False
        Me.PB00.Location = New System.Drawing.Point(8, 19)
        Me.PB00.Name = "PB00"
        Me.PB00.Size = New System.Drawing.Size(56, 56)
        Me.PB00.TabIndex = 15
        Me.PB00.TabStop = False
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Enabled = False
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"Mario", "Luigi", "Blue Toad", "Yellow Toad", "Toadette", "Nabbit"})
        Me.ComboBox11.Location = New System.Drawing.Point(70, 45)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox11.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Lives"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Start as"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Start with"
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Enabled = False
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"None", "Mushroom", "Fire Flower", "Mini Mushroom", "Propeller Mushroom", "Penguin Suit", "Ice Flower", "Super Acorn", "P-Acorn", "Crown"})
        Me.ComboBox12.Location = New System.Drawing.Point(70, 77)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox12.TabIndex = 11
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(187, 316)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(101, 186)
        Me.ListBox1.TabIndex = 13
        Me.ListBox1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(420, 316)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(105, 186)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.Text = "Savegame Editor for New Super Mario Bros U Deluxe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pretty selfexplaining" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox1.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Enabled = False
        Me.RadioButton1.Location = New System.Drawing.Point(30, 51)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton1.TabIndex = 15
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.btn_paste)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.btn_copy)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(123, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(163, 133)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Slot"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Green
        Me.Button7.Enabled = False
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button7.Location = New System.Drawing.Point(6, 18)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(151, 23)
        Me.Button7.TabIndex = 20
        Me.Button7.Text = "Change to Super Luigi"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'btn_paste
        '
        Me.btn_paste.Enabled = False
        Me.btn_paste.Location = New System.Drawing.Point(114, 98)
        Me.btn_paste.Name = "btn_paste"
        Me.btn_paste.Size = New System.Drawing.Size(43, 23)
        Me.btn_paste.TabIndex = 19
        Me.btn_paste.Text = "Paste"
        Me.btn_paste.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(67, 51)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton2.TabIndex = 16
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'btn_copy
        '
        Me.btn_copy.Enabled = False
        Me.btn_copy.Location = New System.Drawing.Point(6, 98)
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Size = New System.Drawing.Size(43, 23)
        Me.btn_copy.TabIndex = 18
        Me.btn_copy.Text = "Copy"
        Me.btn_copy.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Enabled = False
        Me.RadioButton3.Location = New System.Drawing.Point(104, 51)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton3.TabIndex = 17
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Enabled = False
        Me.NumericUpDown1.Location = New System.Drawing.Point(114, 18)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown1.TabIndex = 17
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox3.Controls.Add(Me.ComboBox11)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.ComboBox12)
        Me.GroupBox3.Location = New System.Drawing.Point(292, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 133)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General"
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(185, 75)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(124, 23)
        Me.Button6.TabIndex = 27
        Me.Button6.Text = "Unlock all levels"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBox2.Location = New System.Drawing.Point(94, 108)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox2.TabIndex = 23
        Me.CheckBox2.Text = "Super Star"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(185, 45)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(124, 23)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "Get all Star Coins"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(185, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = "Disable 'Quick Save'"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(268, 316)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 186)
        Me.ListBox2.TabIndex = 19
        Me.ListBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(12, 20)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(632, 240)
        Me.TextBox3.TabIndex = 21
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox3.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(500, 262)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(140, 13)
        Me.LinkLabel1.TabIndex = 22
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://discord.gg/qyA38T8"
        Me.LinkLabel1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(236, 262)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(261, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Questions? You can find me on EdiZon discord server"
        Me.Label4.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripSeparator2, Me.ToolStripLabel3, Me.ToolStripSeparator3, Me.ToolStripLabel4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 314)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(656, 25)
        Me.ToolStrip1.TabIndex = 25
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel1.Text = "Selected Slot: "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripLabel2.Text = "Is 'Quick Save' slot: "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(0, 22)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel4.IsLink = True
        Me.ToolStripLabel4.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(340, 22)
        Me.ToolStripLabel4.Text = "https://updates.example/save-editor/releases"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Mario
        Me.PictureBox1.Location = New System.Drawing.Point(17, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 121)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(172, 285)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button8
        '
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(503, 285)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 23)
        Me.Button8.TabIndex = 27
        Me.Button8.Text = "Donate"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 339)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NSMBUD-Save Editor 1.2 - by Jordan"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PB09, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PB08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Mushroom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PB00 As System.Windows.Forms.PictureBox
    Friend WithEvents PB01 As System.Windows.Forms.PictureBox
    Friend WithEvents PB02 As System.Windows.Forms.PictureBox
    Friend WithEvents PB09 As System.Windows.Forms.PictureBox
    Friend WithEvents PB08 As System.Windows.Forms.PictureBox
    Friend WithEvents PB07 As System.Windows.Forms.PictureBox
    Friend WithEvents PB06 As System.Windows.Forms.PictureBox
    Friend WithEvents PB05 As System.Windows.Forms.PictureBox
    Friend WithEvents PB04 As System.Windows.Forms.PictureBox
    Friend WithEvents PB03 As System.Windows.Forms.PictureBox
    Friend WithEvents FireFlower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperStar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IceFlower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropellerMushroom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiniMushroom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenguinSuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperAcorn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PAcorn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Crown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nichts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_copy As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_paste As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

End Class
