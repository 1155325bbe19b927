<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBM_EdytPc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DBM_EdytPc))
        Me.Picture_gam = New System.Windows.Forms.PictureBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label6_10 = New System.Windows.Forms.Label()
        Me.Label6_9 = New System.Windows.Forms.Label()
        Me.Label6_8 = New System.Windows.Forms.Label()
        Me.Label6_7 = New System.Windows.Forms.Label()
        Me.Label6_6 = New System.Windows.Forms.Label()
        Me.Label6_5 = New System.Windows.Forms.Label()
        Me.Label6_4 = New System.Windows.Forms.Label()
        Me.Label6_3 = New System.Windows.Forms.Label()
        Me.Label6_2 = New System.Windows.Forms.Label()
        Me.Label6_1 = New System.Windows.Forms.Label()
        Me.Label6_0 = New System.Windows.Forms.Label()
        Me.Text3_10 = New System.Windows.Forms.TextBox()
        Me.Text3_9 = New System.Windows.Forms.TextBox()
        Me.Text3_8 = New System.Windows.Forms.TextBox()
        Me.Text3_7 = New System.Windows.Forms.TextBox()
        Me.Text3_6 = New System.Windows.Forms.TextBox()
        Me.Text3_5 = New System.Windows.Forms.TextBox()
        Me.Text5_10 = New System.Windows.Forms.TextBox()
        Me.Text3_4 = New System.Windows.Forms.TextBox()
        Me.Text5_9 = New System.Windows.Forms.TextBox()
        Me.Text5_8 = New System.Windows.Forms.TextBox()
        Me.Text3_3 = New System.Windows.Forms.TextBox()
        Me.Text5_7 = New System.Windows.Forms.TextBox()
        Me.Text5_6 = New System.Windows.Forms.TextBox()
        Me.Text3_2 = New System.Windows.Forms.TextBox()
        Me.Text5_5 = New System.Windows.Forms.TextBox()
        Me.Text2_10 = New System.Windows.Forms.TextBox()
        Me.Text2_9 = New System.Windows.Forms.TextBox()
        Me.Text5_4 = New System.Windows.Forms.TextBox()
        Me.Text2_8 = New System.Windows.Forms.TextBox()
        Me.Text3_1 = New System.Windows.Forms.TextBox()
        Me.Text2_7 = New System.Windows.Forms.TextBox()
        Me.Text5_3 = New System.Windows.Forms.TextBox()
        Me.Text2_6 = New System.Windows.Forms.TextBox()
        Me.Text2_5 = New System.Windows.Forms.TextBox()
        Me.Text1_10 = New System.Windows.Forms.TextBox()
        Me.Text5_2 = New System.Windows.Forms.TextBox()
        Me.Text1_9 = New System.Windows.Forms.TextBox()
        Me.Text2_4 = New System.Windows.Forms.TextBox()
        Me.Text1_8 = New System.Windows.Forms.TextBox()
        Me.Text3_0 = New System.Windows.Forms.TextBox()
        Me.Text1_7 = New System.Windows.Forms.TextBox()
        Me.Text2_3 = New System.Windows.Forms.TextBox()
        Me.Text1_6 = New System.Windows.Forms.TextBox()
        Me.Text5_1 = New System.Windows.Forms.TextBox()
        Me.Text1_5 = New System.Windows.Forms.TextBox()
        Me.Text2_2 = New System.Windows.Forms.TextBox()
        Me.Text1_4 = New System.Windows.Forms.TextBox()
        Me.Text1_3 = New System.Windows.Forms.TextBox()
        Me.Text2_1 = New System.Windows.Forms.TextBox()
        Me.Text1_2 = New System.Windows.Forms.TextBox()
        Me.Text5_0 = New System.Windows.Forms.TextBox()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Text2_0 = New System.Windows.Forms.TextBox()
        Me.Text1_0 = New System.Windows.Forms.TextBox()
        Me.Label2_10 = New System.Windows.Forms.Label()
        Me.Label2_9 = New System.Windows.Forms.Label()
        Me.Label2_8 = New System.Windows.Forms.Label()
        Me.Label2_7 = New System.Windows.Forms.Label()
        Me.Label2_6 = New System.Windows.Forms.Label()
        Me.Label2_5 = New System.Windows.Forms.Label()
        Me.Label2_4 = New System.Windows.Forms.Label()
        Me.Label5_4 = New System.Windows.Forms.Label()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Label2_0 = New System.Windows.Forms.Label()
        Me.Label3_0 = New System.Windows.Forms.Label()
        Me.Label5_1 = New System.Windows.Forms.Label()
        Me.Label5_5 = New System.Windows.Forms.Label()
        Me.Label5_0 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.Label()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.Text1_11 = New System.Windows.Forms.TextBox()
        Me.Label2_11 = New System.Windows.Forms.Label()
        Me.Text1_12 = New System.Windows.Forms.TextBox()
        Me.Label2_12 = New System.Windows.Forms.Label()
        Me.Text1_13 = New System.Windows.Forms.TextBox()
        Me.Label2_13 = New System.Windows.Forms.Label()
        Me.Text2_11 = New System.Windows.Forms.TextBox()
        Me.Text2_12 = New System.Windows.Forms.TextBox()
        Me.Text2_13 = New System.Windows.Forms.TextBox()
        Me.Text5_11 = New System.Windows.Forms.TextBox()
        Me.Text5_12 = New System.Windows.Forms.TextBox()
        Me.Text5_13 = New System.Windows.Forms.TextBox()
        Me.Text3_11 = New System.Windows.Forms.TextBox()
        Me.Text3_12 = New System.Windows.Forms.TextBox()
        Me.Text3_13 = New System.Windows.Forms.TextBox()
        Me.Label6_11 = New System.Windows.Forms.Label()
        Me.Label6_12 = New System.Windows.Forms.Label()
        Me.Label6_13 = New System.Windows.Forms.Label()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        CType(Me.Picture_gam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture_gam
        '
        Me.Picture_gam.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Picture_gam.Location = New System.Drawing.Point(39, 74)
        Me.Picture_gam.Name = "Picture_gam"
        Me.Picture_gam.Size = New System.Drawing.Size(400, 6)
        Me.Picture_gam.TabIndex = 301
        Me.Picture_gam.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(457, 460)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 30)
        Me.cmdOK.TabIndex = 300
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label6_10
        '
        Me.Label6_10.AutoSize = True
        Me.Label6_10.Location = New System.Drawing.Point(454, 346)
        Me.Label6_10.Name = "Label6_10"
        Me.Label6_10.Size = New System.Drawing.Size(39, 13)
        Me.Label6_10.TabIndex = 4
        Me.Label6_10.Text = "Label1"
        '
        'Label6_9
        '
        Me.Label6_9.AutoSize = True
        Me.Label6_9.Location = New System.Drawing.Point(454, 320)
        Me.Label6_9.Name = "Label6_9"
        Me.Label6_9.Size = New System.Drawing.Size(39, 13)
        Me.Label6_9.TabIndex = 4
        Me.Label6_9.Text = "Label1"
        '
        'Label6_8
        '
        Me.Label6_8.AutoSize = True
        Me.Label6_8.Location = New System.Drawing.Point(454, 294)
        Me.Label6_8.Name = "Label6_8"
        Me.Label6_8.Size = New System.Drawing.Size(39, 13)
        Me.Label6_8.TabIndex = 4
        Me.Label6_8.Text = "Label1"
        '
        'Label6_7
        '
        Me.Label6_7.AutoSize = True
        Me.Label6_7.Location = New System.Drawing.Point(454, 268)
        Me.Label6_7.Name = "Label6_7"
        Me.Label6_7.Size = New System.Drawing.Size(39, 13)
        Me.Label6_7.TabIndex = 4
        Me.Label6_7.Text = "Label1"
        '
        'Label6_6
        '
        Me.Label6_6.AutoSize = True
        Me.Label6_6.Location = New System.Drawing.Point(454, 242)
        Me.Label6_6.Name = "Label6_6"
        Me.Label6_6.Size = New System.Drawing.Size(39, 13)
        Me.Label6_6.TabIndex = 4
        Me.Label6_6.Text = "Label1"
        '
        'Label6_5
        '
        Me.Label6_5.AutoSize = True
        Me.Label6_5.Location = New System.Drawing.Point(454, 216)
        Me.Label6_5.Name = "Label6_5"
        Me.Label6_5.Size = New System.Drawing.Size(39, 13)
        Me.Label6_5.TabIndex = 4
        Me.Label6_5.Text = "Label1"
        '
        'Label6_4
        '
        Me.Label6_4.AutoSize = True
        Me.Label6_4.Location = New System.Drawing.Point(454, 190)
        Me.Label6_4.Name = "Label6_4"
        Me.Label6_4.Size = New System.Drawing.Size(39, 13)
        Me.Label6_4.TabIndex = 4
        Me.Label6_4.Text = "Label1"
        '
        'Label6_3
        '
        Me.Label6_3.AutoSize = True
        Me.Label6_3.Location = New System.Drawing.Point(454, 164)
        Me.Label6_3.Name = "Label6_3"
        Me.Label6_3.Size = New System.Drawing.Size(39, 13)
        Me.Label6_3.TabIndex = 4
        Me.Label6_3.Text = "Label1"
        '
        'Label6_2
        '
        Me.Label6_2.AutoSize = True
        Me.Label6_2.Location = New System.Drawing.Point(454, 138)
        Me.Label6_2.Name = "Label6_2"
        Me.Label6_2.Size = New System.Drawing.Size(39, 13)
        Me.Label6_2.TabIndex = 4
        Me.Label6_2.Text = "Label1"
        '
        'Label6_1
        '
        Me.Label6_1.AutoSize = True
        Me.Label6_1.Location = New System.Drawing.Point(454, 112)
        Me.Label6_1.Name = "Label6_1"
        Me.Label6_1.Size = New System.Drawing.Size(39, 13)
        Me.Label6_1.TabIndex = 4
        Me.Label6_1.Text = "Label1"
        '
        'Label6_0
        '
        Me.Label6_0.AutoSize = True
        Me.Label6_0.Location = New System.Drawing.Point(454, 86)
        Me.Label6_0.Name = "Label6_0"
        Me.Label6_0.Size = New System.Drawing.Size(39, 13)
        Me.Label6_0.TabIndex = 4
        Me.Label6_0.Text = "Label1"
        '
        'Text3_10
        '
        Me.Text3_10.Location = New System.Drawing.Point(358, 343)
        Me.Text3_10.Name = "Text3_10"
        Me.Text3_10.Size = New System.Drawing.Size(79, 20)
        Me.Text3_10.TabIndex = 10
        '
        'Text3_9
        '
        Me.Text3_9.Location = New System.Drawing.Point(358, 317)
        Me.Text3_9.Name = "Text3_9"
        Me.Text3_9.Size = New System.Drawing.Size(79, 20)
        Me.Text3_9.TabIndex = 9
        '
        'Text3_8
        '
        Me.Text3_8.Location = New System.Drawing.Point(358, 291)
        Me.Text3_8.Name = "Text3_8"
        Me.Text3_8.Size = New System.Drawing.Size(79, 20)
        Me.Text3_8.TabIndex = 8
        '
        'Text3_7
        '
        Me.Text3_7.Location = New System.Drawing.Point(358, 265)
        Me.Text3_7.Name = "Text3_7"
        Me.Text3_7.Size = New System.Drawing.Size(79, 20)
        Me.Text3_7.TabIndex = 7
        '
        'Text3_6
        '
        Me.Text3_6.Location = New System.Drawing.Point(358, 239)
        Me.Text3_6.Name = "Text3_6"
        Me.Text3_6.Size = New System.Drawing.Size(79, 20)
        Me.Text3_6.TabIndex = 6
        '
        'Text3_5
        '
        Me.Text3_5.Location = New System.Drawing.Point(358, 213)
        Me.Text3_5.Name = "Text3_5"
        Me.Text3_5.Size = New System.Drawing.Size(79, 20)
        Me.Text3_5.TabIndex = 5
        '
        'Text5_10
        '
        Me.Text5_10.Location = New System.Drawing.Point(250, 342)
        Me.Text5_10.Name = "Text5_10"
        Me.Text5_10.Size = New System.Drawing.Size(79, 20)
        Me.Text5_10.TabIndex = 10
        '
        'Text3_4
        '
        Me.Text3_4.Location = New System.Drawing.Point(358, 187)
        Me.Text3_4.Name = "Text3_4"
        Me.Text3_4.Size = New System.Drawing.Size(79, 20)
        Me.Text3_4.TabIndex = 4
        '
        'Text5_9
        '
        Me.Text5_9.Location = New System.Drawing.Point(250, 316)
        Me.Text5_9.Name = "Text5_9"
        Me.Text5_9.Size = New System.Drawing.Size(79, 20)
        Me.Text5_9.TabIndex = 9
        '
        'Text5_8
        '
        Me.Text5_8.Location = New System.Drawing.Point(250, 290)
        Me.Text5_8.Name = "Text5_8"
        Me.Text5_8.Size = New System.Drawing.Size(79, 20)
        Me.Text5_8.TabIndex = 8
        '
        'Text3_3
        '
        Me.Text3_3.Location = New System.Drawing.Point(358, 161)
        Me.Text3_3.Name = "Text3_3"
        Me.Text3_3.Size = New System.Drawing.Size(79, 20)
        Me.Text3_3.TabIndex = 3
        '
        'Text5_7
        '
        Me.Text5_7.Location = New System.Drawing.Point(250, 264)
        Me.Text5_7.Name = "Text5_7"
        Me.Text5_7.Size = New System.Drawing.Size(79, 20)
        Me.Text5_7.TabIndex = 7
        '
        'Text5_6
        '
        Me.Text5_6.Location = New System.Drawing.Point(250, 238)
        Me.Text5_6.Name = "Text5_6"
        Me.Text5_6.Size = New System.Drawing.Size(79, 20)
        Me.Text5_6.TabIndex = 6
        '
        'Text3_2
        '
        Me.Text3_2.Location = New System.Drawing.Point(358, 135)
        Me.Text3_2.Name = "Text3_2"
        Me.Text3_2.Size = New System.Drawing.Size(79, 20)
        Me.Text3_2.TabIndex = 2
        '
        'Text5_5
        '
        Me.Text5_5.Location = New System.Drawing.Point(250, 212)
        Me.Text5_5.Name = "Text5_5"
        Me.Text5_5.Size = New System.Drawing.Size(79, 20)
        Me.Text5_5.TabIndex = 5
        '
        'Text2_10
        '
        Me.Text2_10.Location = New System.Drawing.Point(141, 342)
        Me.Text2_10.Name = "Text2_10"
        Me.Text2_10.Size = New System.Drawing.Size(79, 20)
        Me.Text2_10.TabIndex = 10
        '
        'Text2_9
        '
        Me.Text2_9.Location = New System.Drawing.Point(141, 316)
        Me.Text2_9.Name = "Text2_9"
        Me.Text2_9.Size = New System.Drawing.Size(79, 20)
        Me.Text2_9.TabIndex = 9
        '
        'Text5_4
        '
        Me.Text5_4.Location = New System.Drawing.Point(250, 186)
        Me.Text5_4.Name = "Text5_4"
        Me.Text5_4.Size = New System.Drawing.Size(79, 20)
        Me.Text5_4.TabIndex = 4
        '
        'Text2_8
        '
        Me.Text2_8.Location = New System.Drawing.Point(141, 290)
        Me.Text2_8.Name = "Text2_8"
        Me.Text2_8.Size = New System.Drawing.Size(79, 20)
        Me.Text2_8.TabIndex = 8
        '
        'Text3_1
        '
        Me.Text3_1.Location = New System.Drawing.Point(358, 109)
        Me.Text3_1.Name = "Text3_1"
        Me.Text3_1.Size = New System.Drawing.Size(79, 20)
        Me.Text3_1.TabIndex = 1
        '
        'Text2_7
        '
        Me.Text2_7.Location = New System.Drawing.Point(141, 264)
        Me.Text2_7.Name = "Text2_7"
        Me.Text2_7.Size = New System.Drawing.Size(79, 20)
        Me.Text2_7.TabIndex = 7
        '
        'Text5_3
        '
        Me.Text5_3.Location = New System.Drawing.Point(250, 160)
        Me.Text5_3.Name = "Text5_3"
        Me.Text5_3.Size = New System.Drawing.Size(79, 20)
        Me.Text5_3.TabIndex = 3
        '
        'Text2_6
        '
        Me.Text2_6.Location = New System.Drawing.Point(141, 238)
        Me.Text2_6.Name = "Text2_6"
        Me.Text2_6.Size = New System.Drawing.Size(79, 20)
        Me.Text2_6.TabIndex = 6
        '
        'Text2_5
        '
        Me.Text2_5.Location = New System.Drawing.Point(141, 212)
        Me.Text2_5.Name = "Text2_5"
        Me.Text2_5.Size = New System.Drawing.Size(79, 20)
        Me.Text2_5.TabIndex = 5
        '
        'Text1_10
        '
        Me.Text1_10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text1_10.Location = New System.Drawing.Point(39, 342)
        Me.Text1_10.Name = "Text1_10"
        Me.Text1_10.Size = New System.Drawing.Size(79, 20)
        Me.Text1_10.TabIndex = 10
        '
        'Text5_2
        '
        Me.Text5_2.Location = New System.Drawing.Point(250, 134)
        Me.Text5_2.Name = "Text5_2"
        Me.Text5_2.Size = New System.Drawing.Size(79, 20)
        Me.Text5_2.TabIndex = 2
        '
        'Text1_9
        '
        Me.Text1_9.Location = New System.Drawing.Point(39, 316)
        Me.Text1_9.Name = "Text1_9"
        Me.Text1_9.Size = New System.Drawing.Size(79, 20)
        Me.Text1_9.TabIndex = 9
        '
        'Text2_4
        '
        Me.Text2_4.Location = New System.Drawing.Point(141, 186)
        Me.Text2_4.Name = "Text2_4"
        Me.Text2_4.Size = New System.Drawing.Size(79, 20)
        Me.Text2_4.TabIndex = 4
        '
        'Text1_8
        '
        Me.Text1_8.Location = New System.Drawing.Point(39, 290)
        Me.Text1_8.Name = "Text1_8"
        Me.Text1_8.Size = New System.Drawing.Size(79, 20)
        Me.Text1_8.TabIndex = 8
        '
        'Text3_0
        '
        Me.Text3_0.Location = New System.Drawing.Point(358, 83)
        Me.Text3_0.Name = "Text3_0"
        Me.Text3_0.Size = New System.Drawing.Size(79, 20)
        Me.Text3_0.TabIndex = 0
        '
        'Text1_7
        '
        Me.Text1_7.Location = New System.Drawing.Point(39, 264)
        Me.Text1_7.Name = "Text1_7"
        Me.Text1_7.Size = New System.Drawing.Size(79, 20)
        Me.Text1_7.TabIndex = 7
        '
        'Text2_3
        '
        Me.Text2_3.Location = New System.Drawing.Point(141, 160)
        Me.Text2_3.Name = "Text2_3"
        Me.Text2_3.Size = New System.Drawing.Size(79, 20)
        Me.Text2_3.TabIndex = 3
        '
        'Text1_6
        '
        Me.Text1_6.Location = New System.Drawing.Point(39, 238)
        Me.Text1_6.Name = "Text1_6"
        Me.Text1_6.Size = New System.Drawing.Size(79, 20)
        Me.Text1_6.TabIndex = 6
        '
        'Text5_1
        '
        Me.Text5_1.Location = New System.Drawing.Point(250, 108)
        Me.Text5_1.Name = "Text5_1"
        Me.Text5_1.Size = New System.Drawing.Size(79, 20)
        Me.Text5_1.TabIndex = 1
        '
        'Text1_5
        '
        Me.Text1_5.Location = New System.Drawing.Point(39, 212)
        Me.Text1_5.Name = "Text1_5"
        Me.Text1_5.Size = New System.Drawing.Size(79, 20)
        Me.Text1_5.TabIndex = 5
        '
        'Text2_2
        '
        Me.Text2_2.Location = New System.Drawing.Point(141, 134)
        Me.Text2_2.Name = "Text2_2"
        Me.Text2_2.Size = New System.Drawing.Size(79, 20)
        Me.Text2_2.TabIndex = 2
        '
        'Text1_4
        '
        Me.Text1_4.Location = New System.Drawing.Point(39, 186)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Size = New System.Drawing.Size(79, 20)
        Me.Text1_4.TabIndex = 4
        '
        'Text1_3
        '
        Me.Text1_3.Location = New System.Drawing.Point(39, 160)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(79, 20)
        Me.Text1_3.TabIndex = 3
        '
        'Text2_1
        '
        Me.Text2_1.Location = New System.Drawing.Point(141, 108)
        Me.Text2_1.Name = "Text2_1"
        Me.Text2_1.Size = New System.Drawing.Size(79, 20)
        Me.Text2_1.TabIndex = 1
        '
        'Text1_2
        '
        Me.Text1_2.Location = New System.Drawing.Point(39, 134)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Size = New System.Drawing.Size(79, 20)
        Me.Text1_2.TabIndex = 2
        '
        'Text5_0
        '
        Me.Text5_0.Location = New System.Drawing.Point(250, 82)
        Me.Text5_0.Name = "Text5_0"
        Me.Text5_0.Size = New System.Drawing.Size(79, 20)
        Me.Text5_0.TabIndex = 0
        '
        'Text1_1
        '
        Me.Text1_1.Location = New System.Drawing.Point(39, 108)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(79, 20)
        Me.Text1_1.TabIndex = 1
        '
        'Text2_0
        '
        Me.Text2_0.Location = New System.Drawing.Point(141, 82)
        Me.Text2_0.Name = "Text2_0"
        Me.Text2_0.Size = New System.Drawing.Size(79, 20)
        Me.Text2_0.TabIndex = 0
        '
        'Text1_0
        '
        Me.Text1_0.Location = New System.Drawing.Point(39, 82)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(79, 20)
        Me.Text1_0.TabIndex = 0
        '
        'Label2_10
        '
        Me.Label2_10.AutoSize = True
        Me.Label2_10.BackColor = System.Drawing.Color.Transparent
        Me.Label2_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_10.Location = New System.Drawing.Point(8, 344)
        Me.Label2_10.Name = "Label2_10"
        Me.Label2_10.Size = New System.Drawing.Size(24, 16)
        Me.Label2_10.TabIndex = 285
        Me.Label2_10.Text = "11"
        '
        'Label2_9
        '
        Me.Label2_9.AutoSize = True
        Me.Label2_9.BackColor = System.Drawing.Color.Transparent
        Me.Label2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_9.Location = New System.Drawing.Point(8, 318)
        Me.Label2_9.Name = "Label2_9"
        Me.Label2_9.Size = New System.Drawing.Size(24, 16)
        Me.Label2_9.TabIndex = 286
        Me.Label2_9.Text = "10"
        '
        'Label2_8
        '
        Me.Label2_8.AutoSize = True
        Me.Label2_8.BackColor = System.Drawing.Color.Transparent
        Me.Label2_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_8.Location = New System.Drawing.Point(15, 292)
        Me.Label2_8.Name = "Label2_8"
        Me.Label2_8.Size = New System.Drawing.Size(16, 16)
        Me.Label2_8.TabIndex = 298
        Me.Label2_8.Text = "9"
        '
        'Label2_7
        '
        Me.Label2_7.AutoSize = True
        Me.Label2_7.BackColor = System.Drawing.Color.Transparent
        Me.Label2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_7.Location = New System.Drawing.Point(15, 266)
        Me.Label2_7.Name = "Label2_7"
        Me.Label2_7.Size = New System.Drawing.Size(16, 16)
        Me.Label2_7.TabIndex = 297
        Me.Label2_7.Text = "8"
        '
        'Label2_6
        '
        Me.Label2_6.AutoSize = True
        Me.Label2_6.BackColor = System.Drawing.Color.Transparent
        Me.Label2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_6.Location = New System.Drawing.Point(15, 240)
        Me.Label2_6.Name = "Label2_6"
        Me.Label2_6.Size = New System.Drawing.Size(16, 16)
        Me.Label2_6.TabIndex = 296
        Me.Label2_6.Text = "7"
        '
        'Label2_5
        '
        Me.Label2_5.AutoSize = True
        Me.Label2_5.BackColor = System.Drawing.Color.Transparent
        Me.Label2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_5.Location = New System.Drawing.Point(15, 214)
        Me.Label2_5.Name = "Label2_5"
        Me.Label2_5.Size = New System.Drawing.Size(16, 16)
        Me.Label2_5.TabIndex = 295
        Me.Label2_5.Text = "6"
        '
        'Label2_4
        '
        Me.Label2_4.AutoSize = True
        Me.Label2_4.BackColor = System.Drawing.Color.Transparent
        Me.Label2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_4.Location = New System.Drawing.Point(15, 188)
        Me.Label2_4.Name = "Label2_4"
        Me.Label2_4.Size = New System.Drawing.Size(16, 16)
        Me.Label2_4.TabIndex = 294
        Me.Label2_4.Text = "5"
        '
        'Label5_4
        '
        Me.Label5_4.AutoSize = True
        Me.Label5_4.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5_4.Location = New System.Drawing.Point(247, 51)
        Me.Label5_4.Name = "Label5_4"
        Me.Label5_4.Size = New System.Drawing.Size(42, 16)
        Me.Label5_4.TabIndex = 293
        Me.Label5_4.Text = "       g"
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.BackColor = System.Drawing.Color.Transparent
        Me.Label2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_3.Location = New System.Drawing.Point(15, 162)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(16, 16)
        Me.Label2_3.TabIndex = 292
        Me.Label2_3.Text = "4"
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.BackColor = System.Drawing.Color.Transparent
        Me.Label2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_2.Location = New System.Drawing.Point(15, 136)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(16, 16)
        Me.Label2_2.TabIndex = 291
        Me.Label2_2.Text = "3"
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.BackColor = System.Drawing.Color.Transparent
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_1.Location = New System.Drawing.Point(15, 110)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(16, 16)
        Me.Label2_1.TabIndex = 290
        Me.Label2_1.Text = "2"
        '
        'Label2_0
        '
        Me.Label2_0.AutoSize = True
        Me.Label2_0.BackColor = System.Drawing.Color.Transparent
        Me.Label2_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_0.Location = New System.Drawing.Point(15, 84)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(16, 16)
        Me.Label2_0.TabIndex = 289
        Me.Label2_0.Text = "1"
        '
        'Label3_0
        '
        Me.Label3_0.AutoSize = True
        Me.Label3_0.BackColor = System.Drawing.Color.Transparent
        Me.Label3_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_0.Location = New System.Drawing.Point(45, 59)
        Me.Label3_0.Name = "Label3_0"
        Me.Label3_0.Size = New System.Drawing.Size(16, 16)
        Me.Label3_0.TabIndex = 288
        Me.Label3_0.Text = "k"
        '
        'Label5_1
        '
        Me.Label5_1.AutoSize = True
        Me.Label5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_1.Location = New System.Drawing.Point(138, 50)
        Me.Label5_1.Name = "Label5_1"
        Me.Label5_1.Size = New System.Drawing.Size(75, 16)
        Me.Label5_1.TabIndex = 287
        Me.Label5_1.Text = "    a  [mm]"
        '
        'Label5_5
        '
        Me.Label5_5.AutoSize = True
        Me.Label5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_5.Location = New System.Drawing.Point(355, 51)
        Me.Label5_5.Name = "Label5_5"
        Me.Label5_5.Size = New System.Drawing.Size(78, 16)
        Me.Label5_5.TabIndex = 284
        Me.Label5_5.Text = "na fałdzie"
        '
        'Label5_0
        '
        Me.Label5_0.AutoSize = True
        Me.Label5_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_0.Location = New System.Drawing.Point(33, 50)
        Me.Label5_0.Name = "Label5_0"
        Me.Label5_0.Size = New System.Drawing.Size(67, 16)
        Me.Label5_0.TabIndex = 299
        Me.Label5_0.Text = "P    [kN ]"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture1.Location = New System.Drawing.Point(10, 28)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(55, 16)
        Me.Picture1.TabIndex = 283
        Me.Picture1.Text = "Label1"
        '
        'Label3_6
        '
        Me.Label3_6.AutoSize = True
        Me.Label3_6.BackColor = System.Drawing.Color.Transparent
        Me.Label3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_6.Location = New System.Drawing.Point(459, 56)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(17, 16)
        Me.Label3_6.TabIndex = 304
        Me.Label3_6.Text = "d"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(446, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 305
        Me.Label1.Text = "P     [kN  ]"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(564, 25)
        Me.ToolStrip1.TabIndex = 306
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(494, 85)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "skrajna"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(494, 110)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "skrajna"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(494, 137)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "skrajna"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(494, 160)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "skrajna"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(494, 188)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "skrajna"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(494, 211)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "skrajna"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(494, 240)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.Text = "skrajna"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(494, 267)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox8.TabIndex = 7
        Me.CheckBox8.Text = "skrajna"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(494, 294)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.Text = "skrajna"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(494, 343)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.Text = "skrajna"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(494, 320)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.Text = "skrajna"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(11, 460)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 30)
        Me.Button1.TabIndex = 307
        Me.Button1.UseVisualStyleBackColor = True
        '
        'imlPrzyciski
        '
        Me.imlPrzyciski.ImageStream = CType(resources.GetObject("imlPrzyciski.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlPrzyciski.TransparentColor = System.Drawing.Color.Transparent
        Me.imlPrzyciski.Images.SetKeyName(0, "dalej.bmp")
        Me.imlPrzyciski.Images.SetKeyName(1, "Contin1n.bmp")
        Me.imlPrzyciski.Images.SetKeyName(2, "dalej_r.bmp")
        Me.imlPrzyciski.Images.SetKeyName(3, "tovabb.bmp")
        Me.imlPrzyciski.Images.SetKeyName(4, "dale.bmp")
        Me.imlPrzyciski.Images.SetKeyName(5, "zamknij.bmp")
        Me.imlPrzyciski.Images.SetKeyName(6, "zamkn_exit.bmp")
        Me.imlPrzyciski.Images.SetKeyName(7, "zamknij_r.bmp")
        Me.imlPrzyciski.Images.SetKeyName(8, "kilep.bmp")
        Me.imlPrzyciski.Images.SetKeyName(9, "konec.bmp")
        '
        'Text1_11
        '
        Me.Text1_11.Location = New System.Drawing.Point(39, 368)
        Me.Text1_11.Name = "Text1_11"
        Me.Text1_11.Size = New System.Drawing.Size(79, 20)
        Me.Text1_11.TabIndex = 11
        '
        'Label2_11
        '
        Me.Label2_11.AutoSize = True
        Me.Label2_11.BackColor = System.Drawing.Color.Transparent
        Me.Label2_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_11.ImageList = Me.imlPrzyciski
        Me.Label2_11.Location = New System.Drawing.Point(8, 370)
        Me.Label2_11.Name = "Label2_11"
        Me.Label2_11.Size = New System.Drawing.Size(24, 16)
        Me.Label2_11.TabIndex = 285
        Me.Label2_11.Text = "12"
        '
        'Text1_12
        '
        Me.Text1_12.Location = New System.Drawing.Point(40, 394)
        Me.Text1_12.Name = "Text1_12"
        Me.Text1_12.Size = New System.Drawing.Size(79, 20)
        Me.Text1_12.TabIndex = 12
        '
        'Label2_12
        '
        Me.Label2_12.AutoSize = True
        Me.Label2_12.BackColor = System.Drawing.Color.Transparent
        Me.Label2_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_12.Location = New System.Drawing.Point(8, 396)
        Me.Label2_12.Name = "Label2_12"
        Me.Label2_12.Size = New System.Drawing.Size(24, 16)
        Me.Label2_12.TabIndex = 285
        Me.Label2_12.Text = "13"
        '
        'Text1_13
        '
        Me.Text1_13.Location = New System.Drawing.Point(40, 420)
        Me.Text1_13.Name = "Text1_13"
        Me.Text1_13.Size = New System.Drawing.Size(79, 20)
        Me.Text1_13.TabIndex = 13
        '
        'Label2_13
        '
        Me.Label2_13.AutoSize = True
        Me.Label2_13.BackColor = System.Drawing.Color.Transparent
        Me.Label2_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_13.Location = New System.Drawing.Point(8, 422)
        Me.Label2_13.Name = "Label2_13"
        Me.Label2_13.Size = New System.Drawing.Size(24, 16)
        Me.Label2_13.TabIndex = 285
        Me.Label2_13.Text = "14"
        '
        'Text2_11
        '
        Me.Text2_11.Location = New System.Drawing.Point(141, 370)
        Me.Text2_11.Name = "Text2_11"
        Me.Text2_11.Size = New System.Drawing.Size(79, 20)
        Me.Text2_11.TabIndex = 11
        '
        'Text2_12
        '
        Me.Text2_12.Location = New System.Drawing.Point(141, 396)
        Me.Text2_12.Name = "Text2_12"
        Me.Text2_12.Size = New System.Drawing.Size(79, 20)
        Me.Text2_12.TabIndex = 12
        '
        'Text2_13
        '
        Me.Text2_13.Location = New System.Drawing.Point(141, 422)
        Me.Text2_13.Name = "Text2_13"
        Me.Text2_13.Size = New System.Drawing.Size(79, 20)
        Me.Text2_13.TabIndex = 13
        '
        'Text5_11
        '
        Me.Text5_11.Location = New System.Drawing.Point(250, 370)
        Me.Text5_11.Name = "Text5_11"
        Me.Text5_11.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Text5_11.Size = New System.Drawing.Size(79, 20)
        Me.Text5_11.TabIndex = 11
        '
        'Text5_12
        '
        Me.Text5_12.Location = New System.Drawing.Point(250, 396)
        Me.Text5_12.Name = "Text5_12"
        Me.Text5_12.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Text5_12.Size = New System.Drawing.Size(79, 20)
        Me.Text5_12.TabIndex = 12
        '
        'Text5_13
        '
        Me.Text5_13.Location = New System.Drawing.Point(250, 422)
        Me.Text5_13.Name = "Text5_13"
        Me.Text5_13.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Text5_13.Size = New System.Drawing.Size(79, 20)
        Me.Text5_13.TabIndex = 13
        '
        'Text3_11
        '
        Me.Text3_11.Location = New System.Drawing.Point(358, 369)
        Me.Text3_11.Name = "Text3_11"
        Me.Text3_11.Size = New System.Drawing.Size(79, 20)
        Me.Text3_11.TabIndex = 11
        '
        'Text3_12
        '
        Me.Text3_12.Location = New System.Drawing.Point(358, 396)
        Me.Text3_12.Name = "Text3_12"
        Me.Text3_12.Size = New System.Drawing.Size(79, 20)
        Me.Text3_12.TabIndex = 12
        '
        'Text3_13
        '
        Me.Text3_13.Location = New System.Drawing.Point(358, 422)
        Me.Text3_13.Name = "Text3_13"
        Me.Text3_13.Size = New System.Drawing.Size(79, 20)
        Me.Text3_13.TabIndex = 13
        '
        'Label6_11
        '
        Me.Label6_11.AutoSize = True
        Me.Label6_11.Location = New System.Drawing.Point(454, 375)
        Me.Label6_11.Name = "Label6_11"
        Me.Label6_11.Size = New System.Drawing.Size(39, 13)
        Me.Label6_11.TabIndex = 4
        Me.Label6_11.Text = "Label1"
        '
        'Label6_12
        '
        Me.Label6_12.AutoSize = True
        Me.Label6_12.Location = New System.Drawing.Point(454, 401)
        Me.Label6_12.Name = "Label6_12"
        Me.Label6_12.Size = New System.Drawing.Size(39, 13)
        Me.Label6_12.TabIndex = 4
        Me.Label6_12.Text = "Label1"
        '
        'Label6_13
        '
        Me.Label6_13.AutoSize = True
        Me.Label6_13.Location = New System.Drawing.Point(454, 425)
        Me.Label6_13.Name = "Label6_13"
        Me.Label6_13.Size = New System.Drawing.Size(39, 13)
        Me.Label6_13.TabIndex = 4
        Me.Label6_13.Text = "Label1"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(492, 373)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox12.TabIndex = 11
        Me.CheckBox12.Text = "skrajna"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(492, 398)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox13.TabIndex = 12
        Me.CheckBox13.Text = "skrajna"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(492, 422)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox14.TabIndex = 13
        Me.CheckBox14.Text = "skrajna"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'DBM_EdytPc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox14)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label3_6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picture_gam)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label6_13)
        Me.Controls.Add(Me.Label6_12)
        Me.Controls.Add(Me.Label6_11)
        Me.Controls.Add(Me.Label6_10)
        Me.Controls.Add(Me.Label6_9)
        Me.Controls.Add(Me.Label6_8)
        Me.Controls.Add(Me.Label6_7)
        Me.Controls.Add(Me.Label6_6)
        Me.Controls.Add(Me.Label6_5)
        Me.Controls.Add(Me.Label6_4)
        Me.Controls.Add(Me.Label6_3)
        Me.Controls.Add(Me.Label6_2)
        Me.Controls.Add(Me.Label6_1)
        Me.Controls.Add(Me.Label6_0)
        Me.Controls.Add(Me.Text3_13)
        Me.Controls.Add(Me.Text3_12)
        Me.Controls.Add(Me.Text3_11)
        Me.Controls.Add(Me.Text3_10)
        Me.Controls.Add(Me.Text3_9)
        Me.Controls.Add(Me.Text3_8)
        Me.Controls.Add(Me.Text3_7)
        Me.Controls.Add(Me.Text3_6)
        Me.Controls.Add(Me.Text3_5)
        Me.Controls.Add(Me.Text5_13)
        Me.Controls.Add(Me.Text5_12)
        Me.Controls.Add(Me.Text5_11)
        Me.Controls.Add(Me.Text5_10)
        Me.Controls.Add(Me.Text3_4)
        Me.Controls.Add(Me.Text5_9)
        Me.Controls.Add(Me.Text5_8)
        Me.Controls.Add(Me.Text3_3)
        Me.Controls.Add(Me.Text5_7)
        Me.Controls.Add(Me.Text5_6)
        Me.Controls.Add(Me.Text3_2)
        Me.Controls.Add(Me.Text5_5)
        Me.Controls.Add(Me.Text2_13)
        Me.Controls.Add(Me.Text2_12)
        Me.Controls.Add(Me.Text2_11)
        Me.Controls.Add(Me.Text2_10)
        Me.Controls.Add(Me.Text2_9)
        Me.Controls.Add(Me.Text5_4)
        Me.Controls.Add(Me.Text2_8)
        Me.Controls.Add(Me.Text3_1)
        Me.Controls.Add(Me.Text2_7)
        Me.Controls.Add(Me.Text5_3)
        Me.Controls.Add(Me.Text2_6)
        Me.Controls.Add(Me.Text2_5)
        Me.Controls.Add(Me.Text1_13)
        Me.Controls.Add(Me.Text1_12)
        Me.Controls.Add(Me.Text1_11)
        Me.Controls.Add(Me.Text1_10)
        Me.Controls.Add(Me.Text5_2)
        Me.Controls.Add(Me.Text1_9)
        Me.Controls.Add(Me.Text2_4)
        Me.Controls.Add(Me.Text1_8)
        Me.Controls.Add(Me.Text3_0)
        Me.Controls.Add(Me.Text1_7)
        Me.Controls.Add(Me.Text2_3)
        Me.Controls.Add(Me.Text1_6)
        Me.Controls.Add(Me.Text5_1)
        Me.Controls.Add(Me.Text1_5)
        Me.Controls.Add(Me.Text2_2)
        Me.Controls.Add(Me.Text1_4)
        Me.Controls.Add(Me.Text1_3)
        Me.Controls.Add(Me.Text2_1)
        Me.Controls.Add(Me.Text1_2)
        Me.Controls.Add(Me.Text5_0)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Text2_0)
        Me.Controls.Add(Me.Text1_0)
        Me.Controls.Add(Me.Label2_13)
        Me.Controls.Add(Me.Label2_12)
        Me.Controls.Add(Me.Label2_11)
        Me.Controls.Add(Me.Label2_10)
        Me.Controls.Add(Me.Label2_9)
        Me.Controls.Add(Me.Label2_8)
        Me.Controls.Add(Me.Label2_7)
        Me.Controls.Add(Me.Label2_6)
        Me.Controls.Add(Me.Label2_5)
        Me.Controls.Add(Me.Label2_4)
        Me.Controls.Add(Me.Label5_4)
        Me.Controls.Add(Me.Label2_3)
        Me.Controls.Add(Me.Label2_2)
        Me.Controls.Add(Me.Label2_1)
        Me.Controls.Add(Me.Label2_0)
        Me.Controls.Add(Me.Label3_0)
        Me.Controls.Add(Me.Label5_1)
        Me.Controls.Add(Me.Label5_5)
        Me.Controls.Add(Me.Label5_0)
        Me.Controls.Add(Me.Picture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DBM_EdytPc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DBM_EdytPc"
        CType(Me.Picture_gam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture_gam As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label6_10 As System.Windows.Forms.Label
    Friend WithEvents Label6_9 As System.Windows.Forms.Label
    Friend WithEvents Label6_8 As System.Windows.Forms.Label
    Friend WithEvents Label6_7 As System.Windows.Forms.Label
    Friend WithEvents Label6_6 As System.Windows.Forms.Label
    Friend WithEvents Label6_5 As System.Windows.Forms.Label
    Friend WithEvents Label6_4 As System.Windows.Forms.Label
    Friend WithEvents Label6_3 As System.Windows.Forms.Label
    Friend WithEvents Label6_2 As System.Windows.Forms.Label
    Friend WithEvents Label6_1 As System.Windows.Forms.Label
    Friend WithEvents Label6_0 As System.Windows.Forms.Label
    Friend WithEvents Text3_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_10 As System.Windows.Forms.Label
    Friend WithEvents Label2_9 As System.Windows.Forms.Label
    Friend WithEvents Label2_8 As System.Windows.Forms.Label
    Friend WithEvents Label2_7 As System.Windows.Forms.Label
    Friend WithEvents Label2_6 As System.Windows.Forms.Label
    Friend WithEvents Label2_5 As System.Windows.Forms.Label
    Friend WithEvents Label2_4 As System.Windows.Forms.Label
    Friend WithEvents Label5_4 As System.Windows.Forms.Label
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Label2_0 As System.Windows.Forms.Label
    Friend WithEvents Label3_0 As System.Windows.Forms.Label
    Friend WithEvents Label5_1 As System.Windows.Forms.Label
    Friend WithEvents Label5_5 As System.Windows.Forms.Label
    Friend WithEvents Label5_0 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.Label
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
    Friend WithEvents Text1_11 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_11 As System.Windows.Forms.Label
    Friend WithEvents Text1_12 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_12 As System.Windows.Forms.Label
    Friend WithEvents Text1_13 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_13 As System.Windows.Forms.Label
    Friend WithEvents Text2_11 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_12 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_13 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_11 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_12 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_13 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_11 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_12 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_13 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_11 As System.Windows.Forms.Label
    Friend WithEvents Label6_12 As System.Windows.Forms.Label
    Friend WithEvents Label6_13 As System.Windows.Forms.Label
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
End Class
