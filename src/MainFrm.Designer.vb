<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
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
        Me.pb_A01 = New System.Windows.Forms.PictureBox()
        Me.pb_A02 = New System.Windows.Forms.PictureBox()
        Me.pb_A03 = New System.Windows.Forms.PictureBox()
        Me.pb_A04 = New System.Windows.Forms.PictureBox()
        Me.pb_A05 = New System.Windows.Forms.PictureBox()
        Me.pb_A06 = New System.Windows.Forms.PictureBox()
        Me.pb_A07 = New System.Windows.Forms.PictureBox()
        Me.pb_B01 = New System.Windows.Forms.PictureBox()
        Me.pb_B02 = New System.Windows.Forms.PictureBox()
        Me.pb_B03 = New System.Windows.Forms.PictureBox()
        Me.pb_B04 = New System.Windows.Forms.PictureBox()
        Me.pb_B05 = New System.Windows.Forms.PictureBox()
        Me.pb_B06 = New System.Windows.Forms.PictureBox()
        Me.pb_B07 = New System.Windows.Forms.PictureBox()
        Me.pb_C01 = New System.Windows.Forms.PictureBox()
        Me.pb_C02 = New System.Windows.Forms.PictureBox()
        Me.pb_C03 = New System.Windows.Forms.PictureBox()
        Me.pb_C04 = New System.Windows.Forms.PictureBox()
        Me.pb_C05 = New System.Windows.Forms.PictureBox()
        Me.pb_C06 = New System.Windows.Forms.PictureBox()
        Me.pb_C07 = New System.Windows.Forms.PictureBox()
        Me.pb_D01 = New System.Windows.Forms.PictureBox()
        Me.pb_D02 = New System.Windows.Forms.PictureBox()
        Me.pb_D03 = New System.Windows.Forms.PictureBox()
        Me.pb_D04 = New System.Windows.Forms.PictureBox()
        Me.pb_D05 = New System.Windows.Forms.PictureBox()
        Me.pb_D06 = New System.Windows.Forms.PictureBox()
        Me.pb_D07 = New System.Windows.Forms.PictureBox()
        Me.pb_E01 = New System.Windows.Forms.PictureBox()
        Me.pb_E02 = New System.Windows.Forms.PictureBox()
        Me.pb_E03 = New System.Windows.Forms.PictureBox()
        Me.pb_E04 = New System.Windows.Forms.PictureBox()
        Me.pb_E05 = New System.Windows.Forms.PictureBox()
        Me.pb_E06 = New System.Windows.Forms.PictureBox()
        Me.pb_E07 = New System.Windows.Forms.PictureBox()
        Me.pb_F01 = New System.Windows.Forms.PictureBox()
        Me.pb_F02 = New System.Windows.Forms.PictureBox()
        Me.pb_F03 = New System.Windows.Forms.PictureBox()
        Me.pb_F04 = New System.Windows.Forms.PictureBox()
        Me.pb_F05 = New System.Windows.Forms.PictureBox()
        Me.pb_F06 = New System.Windows.Forms.PictureBox()
        Me.pb_F07 = New System.Windows.Forms.PictureBox()
        Me.pb_G01 = New System.Windows.Forms.PictureBox()
        Me.pb_G02 = New System.Windows.Forms.PictureBox()
        Me.pb_G03 = New System.Windows.Forms.PictureBox()
        Me.pb_G04 = New System.Windows.Forms.PictureBox()
        Me.pb_G05 = New System.Windows.Forms.PictureBox()
        Me.pb_G06 = New System.Windows.Forms.PictureBox()
        Me.pb_G07 = New System.Windows.Forms.PictureBox()
        Me.pb_H01 = New System.Windows.Forms.PictureBox()
        Me.pb_H02 = New System.Windows.Forms.PictureBox()
        Me.pb_H03 = New System.Windows.Forms.PictureBox()
        Me.pb_H04 = New System.Windows.Forms.PictureBox()
        Me.pb_H05 = New System.Windows.Forms.PictureBox()
        Me.pb_H06 = New System.Windows.Forms.PictureBox()
        Me.pb_H07 = New System.Windows.Forms.PictureBox()
        Me.pb_I01 = New System.Windows.Forms.PictureBox()
        Me.pb_I02 = New System.Windows.Forms.PictureBox()
        Me.pb_I03 = New System.Windows.Forms.PictureBox()
        Me.pb_I04 = New System.Windows.Forms.PictureBox()
        Me.pb_I05 = New System.Windows.Forms.PictureBox()
        Me.pb_I06 = New System.Windows.Forms.PictureBox()
        Me.pb_I07 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home0 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home0 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home1 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home1 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home2 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home2 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home3 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home3 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home4 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home4 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home5 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home5 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home6 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home6 = New System.Windows.Forms.PictureBox()
        Me.pb_blue_home7 = New System.Windows.Forms.PictureBox()
        Me.pb_red_home7 = New System.Windows.Forms.PictureBox()
        Me.crown = New System.Windows.Forms.PictureBox()
        Me.pctCurrPlayer = New System.Windows.Forms.PictureBox()
        Me.RedMove = New System.Windows.Forms.PictureBox()
        Me.BlueMove = New System.Windows.Forms.PictureBox()
        Me.pb_undo = New System.Windows.Forms.PictureBox()
        Me.pb_yield_button = New System.Windows.Forms.PictureBox()
        Me.pb_draw_button = New System.Windows.Forms.PictureBox()
        Me.highlight = New System.Windows.Forms.PictureBox()
        Me.pb_temp = New System.Windows.Forms.PictureBox()
        Me.txt_info = New System.Windows.Forms.TextBox()
        Me.red_moves = New System.Windows.Forms.Label()
        Me.blue_moves = New System.Windows.Forms.Label()
        Me.btn_new_game = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_restore = New System.Windows.Forms.Button()
        Me.lbl_undo = New System.Windows.Forms.Label()
        Me.lbl_yield = New System.Windows.Forms.Label()
        Me.lbl_draw = New System.Windows.Forms.Label()
        Me.lbl_ai = New System.Windows.Forms.Label()
        Me.cmb_ai_level = New System.Windows.Forms.ComboBox()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pb_A01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_A07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_B07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_C07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_D07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_E07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_F07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_G07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_H07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_I07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_home7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_home7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.crown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RedMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BlueMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_undo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_button, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_button, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.highlight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lbl_status.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_A01
        '
        Me.pb_A01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_A01.Location = New System.Drawing.Point(80, 30)
        Me.pb_A01.Name = "pb_A01"
        Me.pb_A01.Size = New System.Drawing.Size(50, 50)
        Me.pb_A01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A01.TabIndex = 0
        Me.pb_A01.TabStop = False
        '
        'pb_A02
        '
        Me.pb_A02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_A02.Location = New System.Drawing.Point(132, 30)
        Me.pb_A02.Name = "pb_A02"
        Me.pb_A02.Size = New System.Drawing.Size(50, 50)
        Me.pb_A02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A02.TabIndex = 1
        Me.pb_A02.TabStop = False
        '
        'pb_A03
        '
        Me.pb_A03.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_A03.Location = New System.Drawing.Point(184, 30)
        Me.pb_A03.Name = "pb_A03"
        Me.pb_A03.Size = New System.Drawing.Size(50, 50)
        Me.pb_A03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A03.TabIndex = 2
        Me.pb_A03.TabStop = False
        '
        'pb_A04
        '
        Me.pb_A04.BackColor = System.Drawing.Color.SaddleBrown
        Me.pb_A04.Location = New System.Drawing.Point(236, 30)
        Me.pb_A04.Name = "pb_A04"
        Me.pb_A04.Size = New System.Drawing.Size(50, 50)
        Me.pb_A04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A04.TabIndex = 3
        Me.pb_A04.TabStop = False
        '
        'pb_A05
        '
        Me.pb_A05.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_A05.Location = New System.Drawing.Point(288, 30)
        Me.pb_A05.Name = "pb_A05"
        Me.pb_A05.Size = New System.Drawing.Size(50, 50)
        Me.pb_A05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A05.TabIndex = 4
        Me.pb_A05.TabStop = False
        '
        'pb_A06
        '
        Me.pb_A06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_A06.Location = New System.Drawing.Point(340, 30)
        Me.pb_A06.Name = "pb_A06"
        Me.pb_A06.Size = New System.Drawing.Size(50, 50)
        Me.pb_A06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A06.TabIndex = 5
        Me.pb_A06.TabStop = False
        '
        'pb_A07
        '
        Me.pb_A07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_A07.Location = New System.Drawing.Point(392, 30)
        Me.pb_A07.Name = "pb_A07"
        Me.pb_A07.Size = New System.Drawing.Size(50, 50)
        Me.pb_A07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_A07.TabIndex = 6
        Me.pb_A07.TabStop = False
        '
        'pb_B01
        '
        Me.pb_B01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B01.Location = New System.Drawing.Point(80, 82)
        Me.pb_B01.Name = "pb_B01"
        Me.pb_B01.Size = New System.Drawing.Size(50, 50)
        Me.pb_B01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B01.TabIndex = 7
        Me.pb_B01.TabStop = False
        '
        'pb_B02
        '
        Me.pb_B02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B02.Location = New System.Drawing.Point(132, 82)
        Me.pb_B02.Name = "pb_B02"
        Me.pb_B02.Size = New System.Drawing.Size(50, 50)
        Me.pb_B02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B02.TabIndex = 8
        Me.pb_B02.TabStop = False
        '
        'pb_B03
        '
        Me.pb_B03.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B03.Location = New System.Drawing.Point(184, 82)
        Me.pb_B03.Name = "pb_B03"
        Me.pb_B03.Size = New System.Drawing.Size(50, 50)
        Me.pb_B03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B03.TabIndex = 9
        Me.pb_B03.TabStop = False
        '
        'pb_B04
        '
        Me.pb_B04.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_B04.Location = New System.Drawing.Point(236, 82)
        Me.pb_B04.Name = "pb_B04"
        Me.pb_B04.Size = New System.Drawing.Size(50, 50)
        Me.pb_B04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B04.TabIndex = 10
        Me.pb_B04.TabStop = False
        '
        'pb_B05
        '
        Me.pb_B05.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B05.Location = New System.Drawing.Point(288, 82)
        Me.pb_B05.Name = "pb_B05"
        Me.pb_B05.Size = New System.Drawing.Size(50, 50)
        Me.pb_B05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B05.TabIndex = 11
        Me.pb_B05.TabStop = False
        '
        'pb_B06
        '
        Me.pb_B06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B06.Location = New System.Drawing.Point(340, 82)
        Me.pb_B06.Name = "pb_B06"
        Me.pb_B06.Size = New System.Drawing.Size(50, 50)
        Me.pb_B06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B06.TabIndex = 12
        Me.pb_B06.TabStop = False
        '
        'pb_B07
        '
        Me.pb_B07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_B07.Location = New System.Drawing.Point(392, 82)
        Me.pb_B07.Name = "pb_B07"
        Me.pb_B07.Size = New System.Drawing.Size(50, 50)
        Me.pb_B07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_B07.TabIndex = 13
        Me.pb_B07.TabStop = False
        '
        'pb_C01
        '
        Me.pb_C01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C01.Location = New System.Drawing.Point(80, 134)
        Me.pb_C01.Name = "pb_C01"
        Me.pb_C01.Size = New System.Drawing.Size(50, 50)
        Me.pb_C01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C01.TabIndex = 14
        Me.pb_C01.TabStop = False
        '
        'pb_C02
        '
        Me.pb_C02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C02.Location = New System.Drawing.Point(132, 134)
        Me.pb_C02.Name = "pb_C02"
        Me.pb_C02.Size = New System.Drawing.Size(50, 50)
        Me.pb_C02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C02.TabIndex = 15
        Me.pb_C02.TabStop = False
        '
        'pb_C03
        '
        Me.pb_C03.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C03.Location = New System.Drawing.Point(184, 134)
        Me.pb_C03.Name = "pb_C03"
        Me.pb_C03.Size = New System.Drawing.Size(50, 50)
        Me.pb_C03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C03.TabIndex = 16
        Me.pb_C03.TabStop = False
        '
        'pb_C04
        '
        Me.pb_C04.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C04.Location = New System.Drawing.Point(236, 134)
        Me.pb_C04.Name = "pb_C04"
        Me.pb_C04.Size = New System.Drawing.Size(50, 50)
        Me.pb_C04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C04.TabIndex = 17
        Me.pb_C04.TabStop = False
        '
        'pb_C05
        '
        Me.pb_C05.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C05.Location = New System.Drawing.Point(288, 134)
        Me.pb_C05.Name = "pb_C05"
        Me.pb_C05.Size = New System.Drawing.Size(50, 50)
        Me.pb_C05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C05.TabIndex = 18
        Me.pb_C05.TabStop = False
        '
        'pb_C06
        '
        Me.pb_C06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C06.Location = New System.Drawing.Point(340, 134)
        Me.pb_C06.Name = "pb_C06"
        Me.pb_C06.Size = New System.Drawing.Size(50, 50)
        Me.pb_C06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C06.TabIndex = 19
        Me.pb_C06.TabStop = False
        '
        'pb_C07
        '
        Me.pb_C07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_C07.Location = New System.Drawing.Point(392, 134)
        Me.pb_C07.Name = "pb_C07"
        Me.pb_C07.Size = New System.Drawing.Size(50, 50)
        Me.pb_C07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_C07.TabIndex = 20
        Me.pb_C07.TabStop = False
        '
        'pb_D01
        '
        Me.pb_D01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_D01.Location = New System.Drawing.Point(80, 186)
        Me.pb_D01.Name = "pb_D01"
        Me.pb_D01.Size = New System.Drawing.Size(50, 50)
        Me.pb_D01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D01.TabIndex = 21
        Me.pb_D01.TabStop = False
        '
        'pb_D02
        '
        Me.pb_D02.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_D02.Location = New System.Drawing.Point(132, 186)
        Me.pb_D02.Name = "pb_D02"
        Me.pb_D02.Size = New System.Drawing.Size(50, 50)
        Me.pb_D02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D02.TabIndex = 22
        Me.pb_D02.TabStop = False
        '
        'pb_D03
        '
        Me.pb_D03.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_D03.Location = New System.Drawing.Point(184, 186)
        Me.pb_D03.Name = "pb_D03"
        Me.pb_D03.Size = New System.Drawing.Size(50, 50)
        Me.pb_D03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D03.TabIndex = 23
        Me.pb_D03.TabStop = False
        '
        'pb_D04
        '
        Me.pb_D04.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_D04.Location = New System.Drawing.Point(236, 186)
        Me.pb_D04.Name = "pb_D04"
        Me.pb_D04.Size = New System.Drawing.Size(50, 50)
        Me.pb_D04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D04.TabIndex = 24
        Me.pb_D04.TabStop = False
        '
        'pb_D05
        '
        Me.pb_D05.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_D05.Location = New System.Drawing.Point(288, 186)
        Me.pb_D05.Name = "pb_D05"
        Me.pb_D05.Size = New System.Drawing.Size(50, 50)
        Me.pb_D05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D05.TabIndex = 25
        Me.pb_D05.TabStop = False
        '
        'pb_D06
        '
        Me.pb_D06.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_D06.Location = New System.Drawing.Point(340, 186)
        Me.pb_D06.Name = "pb_D06"
        Me.pb_D06.Size = New System.Drawing.Size(50, 50)
        Me.pb_D06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D06.TabIndex = 26
        Me.pb_D06.TabStop = False
        '
        'pb_D07
        '
        Me.pb_D07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_D07.Location = New System.Drawing.Point(392, 186)
        Me.pb_D07.Name = "pb_D07"
        Me.pb_D07.Size = New System.Drawing.Size(50, 50)
        Me.pb_D07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_D07.TabIndex = 27
        Me.pb_D07.TabStop = False
        '
        'pb_E01
        '
        Me.pb_E01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_E01.Location = New System.Drawing.Point(80, 238)
        Me.pb_E01.Name = "pb_E01"
        Me.pb_E01.Size = New System.Drawing.Size(50, 50)
        Me.pb_E01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E01.TabIndex = 28
        Me.pb_E01.TabStop = False
        '
        'pb_E02
        '
        Me.pb_E02.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_E02.Location = New System.Drawing.Point(132, 238)
        Me.pb_E02.Name = "pb_E02"
        Me.pb_E02.Size = New System.Drawing.Size(50, 50)
        Me.pb_E02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E02.TabIndex = 29
        Me.pb_E02.TabStop = False
        '
        'pb_E03
        '
        Me.pb_E03.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_E03.Location = New System.Drawing.Point(184, 238)
        Me.pb_E03.Name = "pb_E03"
        Me.pb_E03.Size = New System.Drawing.Size(50, 50)
        Me.pb_E03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E03.TabIndex = 30
        Me.pb_E03.TabStop = False
        '
        'pb_E04
        '
        Me.pb_E04.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_E04.Location = New System.Drawing.Point(236, 238)
        Me.pb_E04.Name = "pb_E04"
        Me.pb_E04.Size = New System.Drawing.Size(50, 50)
        Me.pb_E04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E04.TabIndex = 31
        Me.pb_E04.TabStop = False
        '
        'pb_E05
        '
        Me.pb_E05.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_E05.Location = New System.Drawing.Point(288, 238)
        Me.pb_E05.Name = "pb_E05"
        Me.pb_E05.Size = New System.Drawing.Size(50, 50)
        Me.pb_E05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E05.TabIndex = 32
        Me.pb_E05.TabStop = False
        '
        'pb_E06
        '
        Me.pb_E06.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_E06.Location = New System.Drawing.Point(340, 238)
        Me.pb_E06.Name = "pb_E06"
        Me.pb_E06.Size = New System.Drawing.Size(50, 50)
        Me.pb_E06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E06.TabIndex = 33
        Me.pb_E06.TabStop = False
        '
        'pb_E07
        '
        Me.pb_E07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_E07.Location = New System.Drawing.Point(392, 238)
        Me.pb_E07.Name = "pb_E07"
        Me.pb_E07.Size = New System.Drawing.Size(50, 50)
        Me.pb_E07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_E07.TabIndex = 34
        Me.pb_E07.TabStop = False
        '
        'pb_F01
        '
        Me.pb_F01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_F01.Location = New System.Drawing.Point(80, 290)
        Me.pb_F01.Name = "pb_F01"
        Me.pb_F01.Size = New System.Drawing.Size(50, 50)
        Me.pb_F01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F01.TabIndex = 35
        Me.pb_F01.TabStop = False
        '
        'pb_F02
        '
        Me.pb_F02.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_F02.Location = New System.Drawing.Point(132, 290)
        Me.pb_F02.Name = "pb_F02"
        Me.pb_F02.Size = New System.Drawing.Size(50, 50)
        Me.pb_F02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F02.TabIndex = 36
        Me.pb_F02.TabStop = False
        '
        'pb_F03
        '
        Me.pb_F03.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_F03.Location = New System.Drawing.Point(184, 290)
        Me.pb_F03.Name = "pb_F03"
        Me.pb_F03.Size = New System.Drawing.Size(50, 50)
        Me.pb_F03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F03.TabIndex = 37
        Me.pb_F03.TabStop = False
        '
        'pb_F04
        '
        Me.pb_F04.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_F04.Location = New System.Drawing.Point(236, 290)
        Me.pb_F04.Name = "pb_F04"
        Me.pb_F04.Size = New System.Drawing.Size(50, 50)
        Me.pb_F04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F04.TabIndex = 38
        Me.pb_F04.TabStop = False
        '
        'pb_F05
        '
        Me.pb_F05.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_F05.Location = New System.Drawing.Point(288, 290)
        Me.pb_F05.Name = "pb_F05"
        Me.pb_F05.Size = New System.Drawing.Size(50, 50)
        Me.pb_F05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F05.TabIndex = 39
        Me.pb_F05.TabStop = False
        '
        'pb_F06
        '
        Me.pb_F06.BackColor = System.Drawing.Color.LightSkyBlue
        Me.pb_F06.Location = New System.Drawing.Point(340, 290)
        Me.pb_F06.Name = "pb_F06"
        Me.pb_F06.Size = New System.Drawing.Size(50, 50)
        Me.pb_F06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F06.TabIndex = 40
        Me.pb_F06.TabStop = False
        '
        'pb_F07
        '
        Me.pb_F07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_F07.Location = New System.Drawing.Point(392, 290)
        Me.pb_F07.Name = "pb_F07"
        Me.pb_F07.Size = New System.Drawing.Size(50, 50)
        Me.pb_F07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_F07.TabIndex = 41
        Me.pb_F07.TabStop = False
        '
        'pb_G01
        '
        Me.pb_G01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G01.Location = New System.Drawing.Point(80, 342)
        Me.pb_G01.Name = "pb_G01"
        Me.pb_G01.Size = New System.Drawing.Size(50, 50)
        Me.pb_G01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G01.TabIndex = 42
        Me.pb_G01.TabStop = False
        '
        'pb_G02
        '
        Me.pb_G02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G02.Location = New System.Drawing.Point(132, 342)
        Me.pb_G02.Name = "pb_G02"
        Me.pb_G02.Size = New System.Drawing.Size(50, 50)
        Me.pb_G02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G02.TabIndex = 43
        Me.pb_G02.TabStop = False
        '
        'pb_G03
        '
        Me.pb_G03.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G03.Location = New System.Drawing.Point(184, 342)
        Me.pb_G03.Name = "pb_G03"
        Me.pb_G03.Size = New System.Drawing.Size(50, 50)
        Me.pb_G03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G03.TabIndex = 44
        Me.pb_G03.TabStop = False
        '
        'pb_G04
        '
        Me.pb_G04.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G04.Location = New System.Drawing.Point(236, 342)
        Me.pb_G04.Name = "pb_G04"
        Me.pb_G04.Size = New System.Drawing.Size(50, 50)
        Me.pb_G04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G04.TabIndex = 45
        Me.pb_G04.TabStop = False
        '
        'pb_G05
        '
        Me.pb_G05.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G05.Location = New System.Drawing.Point(288, 342)
        Me.pb_G05.Name = "pb_G05"
        Me.pb_G05.Size = New System.Drawing.Size(50, 50)
        Me.pb_G05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G05.TabIndex = 46
        Me.pb_G05.TabStop = False
        '
        'pb_G06
        '
        Me.pb_G06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G06.Location = New System.Drawing.Point(340, 342)
        Me.pb_G06.Name = "pb_G06"
        Me.pb_G06.Size = New System.Drawing.Size(50, 50)
        Me.pb_G06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G06.TabIndex = 47
        Me.pb_G06.TabStop = False
        '
        'pb_G07
        '
        Me.pb_G07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_G07.Location = New System.Drawing.Point(392, 342)
        Me.pb_G07.Name = "pb_G07"
        Me.pb_G07.Size = New System.Drawing.Size(50, 50)
        Me.pb_G07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_G07.TabIndex = 48
        Me.pb_G07.TabStop = False
        '
        'pb_H01
        '
        Me.pb_H01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H01.Location = New System.Drawing.Point(80, 394)
        Me.pb_H01.Name = "pb_H01"
        Me.pb_H01.Size = New System.Drawing.Size(50, 50)
        Me.pb_H01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H01.TabIndex = 49
        Me.pb_H01.TabStop = False
        '
        'pb_H02
        '
        Me.pb_H02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H02.Location = New System.Drawing.Point(132, 394)
        Me.pb_H02.Name = "pb_H02"
        Me.pb_H02.Size = New System.Drawing.Size(50, 50)
        Me.pb_H02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H02.TabIndex = 50
        Me.pb_H02.TabStop = False
        '
        'pb_H03
        '
        Me.pb_H03.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H03.Location = New System.Drawing.Point(184, 394)
        Me.pb_H03.Name = "pb_H03"
        Me.pb_H03.Size = New System.Drawing.Size(50, 50)
        Me.pb_H03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H03.TabIndex = 51
        Me.pb_H03.TabStop = False
        '
        'pb_H04
        '
        Me.pb_H04.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_H04.Location = New System.Drawing.Point(236, 394)
        Me.pb_H04.Name = "pb_H04"
        Me.pb_H04.Size = New System.Drawing.Size(50, 50)
        Me.pb_H04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H04.TabIndex = 52
        Me.pb_H04.TabStop = False
        '
        'pb_H05
        '
        Me.pb_H05.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H05.Location = New System.Drawing.Point(288, 394)
        Me.pb_H05.Name = "pb_H05"
        Me.pb_H05.Size = New System.Drawing.Size(50, 50)
        Me.pb_H05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H05.TabIndex = 53
        Me.pb_H05.TabStop = False
        '
        'pb_H06
        '
        Me.pb_H06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H06.Location = New System.Drawing.Point(340, 394)
        Me.pb_H06.Name = "pb_H06"
        Me.pb_H06.Size = New System.Drawing.Size(50, 50)
        Me.pb_H06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H06.TabIndex = 54
        Me.pb_H06.TabStop = False
        '
        'pb_H07
        '
        Me.pb_H07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_H07.Location = New System.Drawing.Point(392, 394)
        Me.pb_H07.Name = "pb_H07"
        Me.pb_H07.Size = New System.Drawing.Size(50, 50)
        Me.pb_H07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_H07.TabIndex = 55
        Me.pb_H07.TabStop = False
        '
        'pb_I01
        '
        Me.pb_I01.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_I01.Location = New System.Drawing.Point(80, 446)
        Me.pb_I01.Name = "pb_I01"
        Me.pb_I01.Size = New System.Drawing.Size(50, 50)
        Me.pb_I01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I01.TabIndex = 56
        Me.pb_I01.TabStop = False
        '
        'pb_I02
        '
        Me.pb_I02.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_I02.Location = New System.Drawing.Point(132, 446)
        Me.pb_I02.Name = "pb_I02"
        Me.pb_I02.Size = New System.Drawing.Size(50, 50)
        Me.pb_I02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I02.TabIndex = 57
        Me.pb_I02.TabStop = False
        '
        'pb_I03
        '
        Me.pb_I03.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_I03.Location = New System.Drawing.Point(184, 446)
        Me.pb_I03.Name = "pb_I03"
        Me.pb_I03.Size = New System.Drawing.Size(50, 50)
        Me.pb_I03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I03.TabIndex = 58
        Me.pb_I03.TabStop = False
        '
        'pb_I04
        '
        Me.pb_I04.BackColor = System.Drawing.Color.SaddleBrown
        Me.pb_I04.Location = New System.Drawing.Point(236, 446)
        Me.pb_I04.Name = "pb_I04"
        Me.pb_I04.Size = New System.Drawing.Size(50, 50)
        Me.pb_I04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I04.TabIndex = 59
        Me.pb_I04.TabStop = False
        '
        'pb_I05
        '
        Me.pb_I05.BackColor = System.Drawing.Color.SandyBrown
        Me.pb_I05.Location = New System.Drawing.Point(288, 446)
        Me.pb_I05.Name = "pb_I05"
        Me.pb_I05.Size = New System.Drawing.Size(50, 50)
        Me.pb_I05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I05.TabIndex = 60
        Me.pb_I05.TabStop = False
        '
        'pb_I06
        '
        Me.pb_I06.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_I06.Location = New System.Drawing.Point(340, 446)
        Me.pb_I06.Name = "pb_I06"
        Me.pb_I06.Size = New System.Drawing.Size(50, 50)
        Me.pb_I06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I06.TabIndex = 61
        Me.pb_I06.TabStop = False
        '
        'pb_I07
        '
        Me.pb_I07.BackColor = System.Drawing.Color.YellowGreen
        Me.pb_I07.Location = New System.Drawing.Point(392, 446)
        Me.pb_I07.Name = "pb_I07"
        Me.pb_I07.Size = New System.Drawing.Size(50, 50)
        Me.pb_I07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_I07.TabIndex = 62
        Me.pb_I07.TabStop = False
        '
        'pb_blue_home0
        '
        Me.pb_blue_home0.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home0.Location = New System.Drawing.Point(20, 30)
        Me.pb_blue_home0.Name = "pb_blue_home0"
        Me.pb_blue_home0.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home0.TabIndex = 63
        Me.pb_blue_home0.TabStop = False
        '
        'pb_red_home0
        '
        Me.pb_red_home0.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home0.Location = New System.Drawing.Point(454, 82)
        Me.pb_red_home0.Name = "pb_red_home0"
        Me.pb_red_home0.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home0.TabIndex = 64
        Me.pb_red_home0.TabStop = False
        '
        'pb_blue_home1
        '
        Me.pb_blue_home1.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home1.Location = New System.Drawing.Point(20, 82)
        Me.pb_blue_home1.Name = "pb_blue_home1"
        Me.pb_blue_home1.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home1.TabIndex = 65
        Me.pb_blue_home1.TabStop = False
        '
        'pb_red_home1
        '
        Me.pb_red_home1.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home1.Location = New System.Drawing.Point(454, 134)
        Me.pb_red_home1.Name = "pb_red_home1"
        Me.pb_red_home1.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home1.TabIndex = 66
        Me.pb_red_home1.TabStop = False
        '
        'pb_blue_home2
        '
        Me.pb_blue_home2.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home2.Location = New System.Drawing.Point(20, 134)
        Me.pb_blue_home2.Name = "pb_blue_home2"
        Me.pb_blue_home2.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home2.TabIndex = 67
        Me.pb_blue_home2.TabStop = False
        '
        'pb_red_home2
        '
        Me.pb_red_home2.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home2.Location = New System.Drawing.Point(454, 186)
        Me.pb_red_home2.Name = "pb_red_home2"
        Me.pb_red_home2.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home2.TabIndex = 68
        Me.pb_red_home2.TabStop = False
        '
        'pb_blue_home3
        '
        Me.pb_blue_home3.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home3.Location = New System.Drawing.Point(20, 186)
        Me.pb_blue_home3.Name = "pb_blue_home3"
        Me.pb_blue_home3.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home3.TabIndex = 69
        Me.pb_blue_home3.TabStop = False
        '
        'pb_red_home3
        '
        Me.pb_red_home3.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home3.Location = New System.Drawing.Point(454, 238)
        Me.pb_red_home3.Name = "pb_red_home3"
        Me.pb_red_home3.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home3.TabIndex = 70
        Me.pb_red_home3.TabStop = False
        '
        'pb_blue_home4
        '
        Me.pb_blue_home4.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home4.Location = New System.Drawing.Point(20, 238)
        Me.pb_blue_home4.Name = "pb_blue_home4"
        Me.pb_blue_home4.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home4.TabIndex = 71
        Me.pb_blue_home4.TabStop = False
        '
        'pb_red_home4
        '
        Me.pb_red_home4.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home4.Location = New System.Drawing.Point(454, 290)
        Me.pb_red_home4.Name = "pb_red_home4"
        Me.pb_red_home4.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home4.TabIndex = 72
        Me.pb_red_home4.TabStop = False
        '
        'pb_blue_home5
        '
        Me.pb_blue_home5.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home5.Location = New System.Drawing.Point(20, 290)
        Me.pb_blue_home5.Name = "pb_blue_home5"
        Me.pb_blue_home5.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home5.TabIndex = 73
        Me.pb_blue_home5.TabStop = False
        '
        'pb_red_home5
        '
        Me.pb_red_home5.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home5.Location = New System.Drawing.Point(454, 342)
        Me.pb_red_home5.Name = "pb_red_home5"
        Me.pb_red_home5.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home5.TabIndex = 74
        Me.pb_red_home5.TabStop = False
        '
        'pb_blue_home6
        '
        Me.pb_blue_home6.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home6.Location = New System.Drawing.Point(20, 342)
        Me.pb_blue_home6.Name = "pb_blue_home6"
        Me.pb_blue_home6.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home6.TabIndex = 75
        Me.pb_blue_home6.TabStop = False
        '
        'pb_red_home6
        '
        Me.pb_red_home6.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home6.Location = New System.Drawing.Point(454, 394)
        Me.pb_red_home6.Name = "pb_red_home6"
        Me.pb_red_home6.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home6.TabIndex = 76
        Me.pb_red_home6.TabStop = False
        '
        'pb_blue_home7
        '
        Me.pb_blue_home7.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_blue_home7.Location = New System.Drawing.Point(20, 394)
        Me.pb_blue_home7.Name = "pb_blue_home7"
        Me.pb_blue_home7.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_home7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_blue_home7.TabIndex = 77
        Me.pb_blue_home7.TabStop = False
        '
        'pb_red_home7
        '
        Me.pb_red_home7.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_red_home7.Location = New System.Drawing.Point(454, 446)
        Me.pb_red_home7.Name = "pb_red_home7"
        Me.pb_red_home7.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_home7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_red_home7.TabIndex = 78
        Me.pb_red_home7.TabStop = False
        '
        'crown
        '
        Me.crown.BackColor = System.Drawing.Color.Gold
        Me.crown.Location = New System.Drawing.Point(544, 8)
        Me.crown.Name = "crown"
        Me.crown.Size = New System.Drawing.Size(35, 20)
        Me.crown.TabIndex = 79
        Me.crown.TabStop = False
        Me.crown.Visible = False
        '
        'pctCurrPlayer
        '
        Me.pctCurrPlayer.Location = New System.Drawing.Point(524, 30)
        Me.pctCurrPlayer.Name = "pctCurrPlayer"
        Me.pctCurrPlayer.Size = New System.Drawing.Size(75, 75)
        Me.pctCurrPlayer.TabIndex = 80
        Me.pctCurrPlayer.TabStop = False
        '
        'RedMove
        '
        Me.RedMove.Location = New System.Drawing.Point(524, 190)
        Me.RedMove.Name = "RedMove"
        Me.RedMove.Size = New System.Drawing.Size(50, 50)
        Me.RedMove.TabIndex = 81
        Me.RedMove.TabStop = False
        '
        'BlueMove
        '
        Me.BlueMove.Location = New System.Drawing.Point(524, 250)
        Me.BlueMove.Name = "BlueMove"
        Me.BlueMove.Size = New System.Drawing.Size(50, 50)
        Me.BlueMove.TabIndex = 82
        Me.BlueMove.TabStop = False
        '
        'pb_undo
        '
        Me.pb_undo.Location = New System.Drawing.Point(524, 380)
        Me.pb_undo.Name = "pb_undo"
        Me.pb_undo.Size = New System.Drawing.Size(91, 26)
        Me.pb_undo.TabIndex = 83
        Me.pb_undo.TabStop = False
        '
        'pb_yield_button
        '
        Me.pb_yield_button.Location = New System.Drawing.Point(524, 412)
        Me.pb_yield_button.Name = "pb_yield_button"
        Me.pb_yield_button.Size = New System.Drawing.Size(91, 26)
        Me.pb_yield_button.TabIndex = 84
        Me.pb_yield_button.TabStop = False
        '
        'pb_draw_button
        '
        Me.pb_draw_button.Location = New System.Drawing.Point(524, 444)
        Me.pb_draw_button.Name = "pb_draw_button"
        Me.pb_draw_button.Size = New System.Drawing.Size(91, 26)
        Me.pb_draw_button.TabIndex = 85
        Me.pb_draw_button.TabStop = False
        '
        'highlight
        '
        Me.highlight.BackColor = System.Drawing.Color.Yellow
        Me.highlight.Location = New System.Drawing.Point(0, 0)
        Me.highlight.Name = "highlight"
        Me.highlight.Size = New System.Drawing.Size(50, 50)
        Me.highlight.TabIndex = 86
        Me.highlight.TabStop = False
        Me.highlight.Visible = False
        '
        'pb_temp
        '
        Me.pb_temp.Location = New System.Drawing.Point(0, 0)
        Me.pb_temp.Name = "pb_temp"
        Me.pb_temp.Size = New System.Drawing.Size(50, 50)
        Me.pb_temp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_temp.TabIndex = 87
        Me.pb_temp.TabStop = False
        Me.pb_temp.Visible = False
        '
        'txt_info
        '
        Me.txt_info.Location = New System.Drawing.Point(524, 112)
        Me.txt_info.Multiline = True
        Me.txt_info.Name = "txt_info"
        Me.txt_info.ReadOnly = True
        Me.txt_info.Size = New System.Drawing.Size(220, 70)
        Me.txt_info.TabIndex = 88
        '
        'red_moves
        '
        Me.red_moves.AutoSize = True
        Me.red_moves.Location = New System.Drawing.Point(582, 208)
        Me.red_moves.Name = "red_moves"
        Me.red_moves.Size = New System.Drawing.Size(0, 13)
        Me.red_moves.TabIndex = 89
        '
        'blue_moves
        '
        Me.blue_moves.AutoSize = True
        Me.blue_moves.Location = New System.Drawing.Point(582, 268)
        Me.blue_moves.Name = "blue_moves"
        Me.blue_moves.Size = New System.Drawing.Size(0, 13)
        Me.blue_moves.TabIndex = 90
        '
        'btn_new_game
        '
        Me.btn_new_game.Location = New System.Drawing.Point(524, 312)
        Me.btn_new_game.Name = "btn_new_game"
        Me.btn_new_game.Size = New System.Drawing.Size(110, 23)
        Me.btn_new_game.TabIndex = 91
        Me.btn_new_game.Text = "&New Game"
        Me.btn_new_game.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(524, 341)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(110, 23)
        Me.btn_save.TabIndex = 92
        Me.btn_save.Text = "&Save Game"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_restore
        '
        Me.btn_restore.Location = New System.Drawing.Point(640, 341)
        Me.btn_restore.Name = "btn_restore"
        Me.btn_restore.Size = New System.Drawing.Size(110, 23)
        Me.btn_restore.TabIndex = 93
        Me.btn_restore.Text = "&Restore Game"
        Me.btn_restore.UseVisualStyleBackColor = True
        '
        'lbl_undo
        '
        Me.lbl_undo.AutoSize = True
        Me.lbl_undo.Location = New System.Drawing.Point(621, 386)
        Me.lbl_undo.Name = "lbl_undo"
        Me.lbl_undo.TabIndex = 94
        Me.lbl_undo.Text = "Rollback"
        '
        'lbl_yield
        '
        Me.lbl_yield.AutoSize = True
        Me.lbl_yield.Location = New System.Drawing.Point(621, 418)
        Me.lbl_yield.Name = "lbl_yield"
        Me.lbl_yield.TabIndex = 95
        Me.lbl_yield.Text = "Yield"
        '
        'lbl_draw
        '
        Me.lbl_draw.AutoSize = True
        Me.lbl_draw.Location = New System.Drawing.Point(621, 450)
        Me.lbl_draw.Name = "lbl_draw"
        Me.lbl_draw.TabIndex = 96
        Me.lbl_draw.Text = "Draw"
        '
        'lbl_ai
        '
        Me.lbl_ai.AutoSize = True
        Me.lbl_ai.Location = New System.Drawing.Point(524, 480)
        Me.lbl_ai.Name = "lbl_ai"
        Me.lbl_ai.TabIndex = 97
        Me.lbl_ai.Text = "AI Strength"
        Me.lbl_ai.Visible = False
        '
        'cmb_ai_level
        '
        Me.cmb_ai_level.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ai_level.FormattingEnabled = True
        Me.cmb_ai_level.Items.AddRange(New Object() {"AI Level Depth 3 (Good and Fast reaction)", "AI Level Depth 4 (Best but Slow reaction)"})
        Me.cmb_ai_level.Location = New System.Drawing.Point(524, 496)
        Me.cmb_ai_level.Name = "cmb_ai_level"
        Me.cmb_ai_level.Size = New System.Drawing.Size(227, 21)
        Me.cmb_ai_level.TabIndex = 98
        Me.cmb_ai_level.Visible = False
        '
        'lbl_status
        '
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 516)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(764, 22)
        Me.lbl_status.TabIndex = 99
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 538)
        Me.Controls.Add(Me.cmb_ai_level)
        Me.Controls.Add(Me.lbl_ai)
        Me.Controls.Add(Me.lbl_draw)
        Me.Controls.Add(Me.lbl_yield)
        Me.Controls.Add(Me.lbl_undo)
        Me.Controls.Add(Me.btn_restore)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_new_game)
        Me.Controls.Add(Me.blue_moves)
        Me.Controls.Add(Me.red_moves)
        Me.Controls.Add(Me.txt_info)
        Me.Controls.Add(Me.pb_temp)
        Me.Controls.Add(Me.highlight)
        Me.Controls.Add(Me.pb_draw_button)
        Me.Controls.Add(Me.pb_yield_button)
        Me.Controls.Add(Me.pb_undo)
        Me.Controls.Add(Me.BlueMove)
        Me.Controls.Add(Me.RedMove)
        Me.Controls.Add(Me.pctCurrPlayer)
        Me.Controls.Add(Me.crown)
        Me.Controls.Add(Me.pb_red_home7)
        Me.Controls.Add(Me.pb_blue_home7)
        Me.Controls.Add(Me.pb_red_home6)
        Me.Controls.Add(Me.pb_blue_home6)
        Me.Controls.Add(Me.pb_red_home5)
        Me.Controls.Add(Me.pb_blue_home5)
        Me.Controls.Add(Me.pb_red_home4)
        Me.Controls.Add(Me.pb_blue_home4)
        Me.Controls.Add(Me.pb_red_home3)
        Me.Controls.Add(Me.pb_blue_home3)
        Me.Controls.Add(Me.pb_red_home2)
        Me.Controls.Add(Me.pb_blue_home2)
        Me.Controls.Add(Me.pb_red_home1)
        Me.Controls.Add(Me.pb_blue_home1)
        Me.Controls.Add(Me.pb_red_home0)
        Me.Controls.Add(Me.pb_blue_home0)
        Me.Controls.Add(Me.pb_I07)
        Me.Controls.Add(Me.pb_I06)
        Me.Controls.Add(Me.pb_I05)
        Me.Controls.Add(Me.pb_I04)
        Me.Controls.Add(Me.pb_I03)
        Me.Controls.Add(Me.pb_I02)
        Me.Controls.Add(Me.pb_I01)
        Me.Controls.Add(Me.pb_H07)
        Me.Controls.Add(Me.pb_H06)
        Me.Controls.Add(Me.pb_H05)
        Me.Controls.Add(Me.pb_H04)
        Me.Controls.Add(Me.pb_H03)
        Me.Controls.Add(Me.pb_H02)
        Me.Controls.Add(Me.pb_H01)
        Me.Controls.Add(Me.pb_G07)
        Me.Controls.Add(Me.pb_G06)
        Me.Controls.Add(Me.pb_G05)
        Me.Controls.Add(Me.pb_G04)
        Me.Controls.Add(Me.pb_G03)
        Me.Controls.Add(Me.pb_G02)
        Me.Controls.Add(Me.pb_G01)
        Me.Controls.Add(Me.pb_F07)
        Me.Controls.Add(Me.pb_F06)
        Me.Controls.Add(Me.pb_F05)
        Me.Controls.Add(Me.pb_F04)
        Me.Controls.Add(Me.pb_F03)
        Me.Controls.Add(Me.pb_F02)
        Me.Controls.Add(Me.pb_F01)
        Me.Controls.Add(Me.pb_E07)
        Me.Controls.Add(Me.pb_E06)
        Me.Controls.Add(Me.pb_E05)
        Me.Controls.Add(Me.pb_E04)
        Me.Controls.Add(Me.pb_E03)
        Me.Controls.Add(Me.pb_E02)
        Me.Controls.Add(Me.pb_E01)
        Me.Controls.Add(Me.pb_D07)
        Me.Controls.Add(Me.pb_D06)
        Me.Controls.Add(Me.pb_D05)
        Me.Controls.Add(Me.pb_D04)
        Me.Controls.Add(Me.pb_D03)
        Me.Controls.Add(Me.pb_D02)
        Me.Controls.Add(Me.pb_D01)
        Me.Controls.Add(Me.pb_C07)
        Me.Controls.Add(Me.pb_C06)
        Me.Controls.Add(Me.pb_C05)
        Me.Controls.Add(Me.pb_C04)
        Me.Controls.Add(Me.pb_C03)
        Me.Controls.Add(Me.pb_C02)
        Me.Controls.Add(Me.pb_C01)
        Me.Controls.Add(Me.pb_B07)
        Me.Controls.Add(Me.pb_B06)
        Me.Controls.Add(Me.pb_B05)
        Me.Controls.Add(Me.pb_B04)
        Me.Controls.Add(Me.pb_B03)
        Me.Controls.Add(Me.pb_B02)
        Me.Controls.Add(Me.pb_B01)
        Me.Controls.Add(Me.pb_A07)
        Me.Controls.Add(Me.pb_A06)
        Me.Controls.Add(Me.pb_A05)
        Me.Controls.Add(Me.pb_A04)
        Me.Controls.Add(Me.pb_A03)
        Me.Controls.Add(Me.pb_A02)
        Me.Controls.Add(Me.pb_A01)
        Me.Controls.Add(Me.lbl_status)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Jungle Game"
        CType(Me.pb_A01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_A07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_B07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_C07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_D07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_E07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_F07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_G07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_H07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_I07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_home7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_home7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.crown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RedMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BlueMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_undo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_button, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_button, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.highlight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pb_A01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_A07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_B07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_C07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_D07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_E07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_F07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_G07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_H07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I01 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I02 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I03 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I04 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I05 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I06 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_I07 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home0 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home0 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_home7 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_home7 As System.Windows.Forms.PictureBox
    Friend WithEvents crown As System.Windows.Forms.PictureBox
    Friend WithEvents pctCurrPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents RedMove As System.Windows.Forms.PictureBox
    Friend WithEvents BlueMove As System.Windows.Forms.PictureBox
    Friend WithEvents pb_undo As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_button As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_button As System.Windows.Forms.PictureBox
    Friend WithEvents highlight As System.Windows.Forms.PictureBox
    Friend WithEvents pb_temp As System.Windows.Forms.PictureBox
    Friend WithEvents txt_info As System.Windows.Forms.TextBox
    Friend WithEvents red_moves As System.Windows.Forms.Label
    Friend WithEvents blue_moves As System.Windows.Forms.Label
    Friend WithEvents btn_new_game As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_restore As System.Windows.Forms.Button
    Friend WithEvents lbl_undo As System.Windows.Forms.Label
    Friend WithEvents lbl_yield As System.Windows.Forms.Label
    Friend WithEvents lbl_draw As System.Windows.Forms.Label
    Friend WithEvents lbl_ai As System.Windows.Forms.Label
    Friend WithEvents cmb_ai_level As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
