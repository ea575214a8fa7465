<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class graphics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(graphics))
        Me.pb_red_lion = New System.Windows.Forms.PictureBox()
        Me.pb_red_tiger = New System.Windows.Forms.PictureBox()
        Me.pb_red_rat = New System.Windows.Forms.PictureBox()
        Me.pb_red_cat = New System.Windows.Forms.PictureBox()
        Me.pb_red_wolf = New System.Windows.Forms.PictureBox()
        Me.pb_blue_panther = New System.Windows.Forms.PictureBox()
        Me.pb_red_dog = New System.Windows.Forms.PictureBox()
        Me.pb_blue_elephant = New System.Windows.Forms.PictureBox()
        Me.pb_red_panther = New System.Windows.Forms.PictureBox()
        Me.pb_blue_dog = New System.Windows.Forms.PictureBox()
        Me.pb_red_elephant = New System.Windows.Forms.PictureBox()
        Me.pb_blue_wolf = New System.Windows.Forms.PictureBox()
        Me.pb_blue_lion = New System.Windows.Forms.PictureBox()
        Me.pb_blue_cat = New System.Windows.Forms.PictureBox()
        Me.pb_blue_tiger = New System.Windows.Forms.PictureBox()
        Me.pb_blue_rat = New System.Windows.Forms.PictureBox()
        Me.elephants_grey_75px = New System.Windows.Forms.PictureBox()
        Me.elephant_blue_75px = New System.Windows.Forms.PictureBox()
        Me.elephant_red_75px = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_active = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_inactive = New System.Windows.Forms.PictureBox()
        Me.pb_draw_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_draw_active = New System.Windows.Forms.PictureBox()
        Me.pb_draw_inactive = New System.Windows.Forms.PictureBox()
        Me.pb_yield_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_yield_active = New System.Windows.Forms.PictureBox()
        Me.pb_yield_inactive = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_active = New System.Windows.Forms.PictureBox()
        Me.draw = New System.Windows.Forms.PictureBox()
        CType(Me.pb_red_lion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_tiger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_rat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_cat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_wolf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_panther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_dog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_elephant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_panther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_dog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_elephant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_wolf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_lion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_cat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_tiger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_blue_rat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.elephants_grey_75px, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.elephant_blue_75px, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.elephant_red_75px, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.draw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_red_lion
        '
        Me.pb_red_lion.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_lion.Image = CType(resources.GetObject("pb_red_lion.Image"), System.Drawing.Image)
        Me.pb_red_lion.Location = New System.Drawing.Point(81, 94)
        Me.pb_red_lion.Name = "pb_red_lion"
        Me.pb_red_lion.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_lion.TabIndex = 123
        Me.pb_red_lion.TabStop = False
        '
        'pb_red_tiger
        '
        Me.pb_red_tiger.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_tiger.Image = CType(resources.GetObject("pb_red_tiger.Image"), System.Drawing.Image)
        Me.pb_red_tiger.Location = New System.Drawing.Point(81, 158)
        Me.pb_red_tiger.Name = "pb_red_tiger"
        Me.pb_red_tiger.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_tiger.TabIndex = 122
        Me.pb_red_tiger.TabStop = False
        '
        'pb_red_rat
        '
        Me.pb_red_rat.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_rat.Image = CType(resources.GetObject("pb_red_rat.Image"), System.Drawing.Image)
        Me.pb_red_rat.Location = New System.Drawing.Point(81, 478)
        Me.pb_red_rat.Name = "pb_red_rat"
        Me.pb_red_rat.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_rat.TabIndex = 121
        Me.pb_red_rat.TabStop = False
        '
        'pb_red_cat
        '
        Me.pb_red_cat.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_cat.Image = CType(resources.GetObject("pb_red_cat.Image"), System.Drawing.Image)
        Me.pb_red_cat.Location = New System.Drawing.Point(81, 414)
        Me.pb_red_cat.Name = "pb_red_cat"
        Me.pb_red_cat.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_cat.TabIndex = 120
        Me.pb_red_cat.TabStop = False
        '
        'pb_red_wolf
        '
        Me.pb_red_wolf.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_wolf.Image = CType(resources.GetObject("pb_red_wolf.Image"), System.Drawing.Image)
        Me.pb_red_wolf.Location = New System.Drawing.Point(81, 350)
        Me.pb_red_wolf.Name = "pb_red_wolf"
        Me.pb_red_wolf.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_wolf.TabIndex = 119
        Me.pb_red_wolf.TabStop = False
        '
        'pb_blue_panther
        '
        Me.pb_blue_panther.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_panther.Image = CType(resources.GetObject("pb_blue_panther.Image"), System.Drawing.Image)
        Me.pb_blue_panther.Location = New System.Drawing.Point(25, 222)
        Me.pb_blue_panther.Name = "pb_blue_panther"
        Me.pb_blue_panther.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_panther.TabIndex = 109
        Me.pb_blue_panther.TabStop = False
        '
        'pb_red_dog
        '
        Me.pb_red_dog.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_dog.Image = CType(resources.GetObject("pb_red_dog.Image"), System.Drawing.Image)
        Me.pb_red_dog.Location = New System.Drawing.Point(81, 286)
        Me.pb_red_dog.Name = "pb_red_dog"
        Me.pb_red_dog.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_dog.TabIndex = 118
        Me.pb_red_dog.TabStop = False
        '
        'pb_blue_elephant
        '
        Me.pb_blue_elephant.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_elephant.Image = CType(resources.GetObject("pb_blue_elephant.Image"), System.Drawing.Image)
        Me.pb_blue_elephant.Location = New System.Drawing.Point(25, 30)
        Me.pb_blue_elephant.Name = "pb_blue_elephant"
        Me.pb_blue_elephant.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_elephant.TabIndex = 108
        Me.pb_blue_elephant.TabStop = False
        '
        'pb_red_panther
        '
        Me.pb_red_panther.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_panther.Image = CType(resources.GetObject("pb_red_panther.Image"), System.Drawing.Image)
        Me.pb_red_panther.Location = New System.Drawing.Point(81, 222)
        Me.pb_red_panther.Name = "pb_red_panther"
        Me.pb_red_panther.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_panther.TabIndex = 117
        Me.pb_red_panther.TabStop = False
        '
        'pb_blue_dog
        '
        Me.pb_blue_dog.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_dog.Image = CType(resources.GetObject("pb_blue_dog.Image"), System.Drawing.Image)
        Me.pb_blue_dog.Location = New System.Drawing.Point(25, 286)
        Me.pb_blue_dog.Name = "pb_blue_dog"
        Me.pb_blue_dog.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_dog.TabIndex = 110
        Me.pb_blue_dog.TabStop = False
        '
        'pb_red_elephant
        '
        Me.pb_red_elephant.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_elephant.Image = CType(resources.GetObject("pb_red_elephant.Image"), System.Drawing.Image)
        Me.pb_red_elephant.Location = New System.Drawing.Point(81, 30)
        Me.pb_red_elephant.Name = "pb_red_elephant"
        Me.pb_red_elephant.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_elephant.TabIndex = 116
        Me.pb_red_elephant.TabStop = False
        '
        'pb_blue_wolf
        '
        Me.pb_blue_wolf.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_wolf.Image = CType(resources.GetObject("pb_blue_wolf.Image"), System.Drawing.Image)
        Me.pb_blue_wolf.Location = New System.Drawing.Point(25, 350)
        Me.pb_blue_wolf.Name = "pb_blue_wolf"
        Me.pb_blue_wolf.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_wolf.TabIndex = 111
        Me.pb_blue_wolf.TabStop = False
        '
        'pb_blue_lion
        '
        Me.pb_blue_lion.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_lion.Image = CType(resources.GetObject("pb_blue_lion.Image"), System.Drawing.Image)
        Me.pb_blue_lion.Location = New System.Drawing.Point(25, 94)
        Me.pb_blue_lion.Name = "pb_blue_lion"
        Me.pb_blue_lion.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_lion.TabIndex = 115
        Me.pb_blue_lion.TabStop = False
        '
        'pb_blue_cat
        '
        Me.pb_blue_cat.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_cat.Image = CType(resources.GetObject("pb_blue_cat.Image"), System.Drawing.Image)
        Me.pb_blue_cat.Location = New System.Drawing.Point(25, 414)
        Me.pb_blue_cat.Name = "pb_blue_cat"
        Me.pb_blue_cat.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_cat.TabIndex = 112
        Me.pb_blue_cat.TabStop = False
        '
        'pb_blue_tiger
        '
        Me.pb_blue_tiger.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_tiger.Image = CType(resources.GetObject("pb_blue_tiger.Image"), System.Drawing.Image)
        Me.pb_blue_tiger.Location = New System.Drawing.Point(25, 158)
        Me.pb_blue_tiger.Name = "pb_blue_tiger"
        Me.pb_blue_tiger.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_tiger.TabIndex = 114
        Me.pb_blue_tiger.TabStop = False
        '
        'pb_blue_rat
        '
        Me.pb_blue_rat.BackColor = System.Drawing.Color.Transparent
        Me.pb_blue_rat.Image = CType(resources.GetObject("pb_blue_rat.Image"), System.Drawing.Image)
        Me.pb_blue_rat.Location = New System.Drawing.Point(25, 478)
        Me.pb_blue_rat.Name = "pb_blue_rat"
        Me.pb_blue_rat.Size = New System.Drawing.Size(50, 50)
        Me.pb_blue_rat.TabIndex = 113
        Me.pb_blue_rat.TabStop = False
        '
        'elephants_grey_75px
        '
        Me.elephants_grey_75px.BackColor = System.Drawing.Color.Transparent
        Me.elephants_grey_75px.Image = CType(resources.GetObject("elephants_grey_75px.Image"), System.Drawing.Image)
        Me.elephants_grey_75px.Location = New System.Drawing.Point(185, 30)
        Me.elephants_grey_75px.Name = "elephants_grey_75px"
        Me.elephants_grey_75px.Size = New System.Drawing.Size(75, 75)
        Me.elephants_grey_75px.TabIndex = 124
        Me.elephants_grey_75px.TabStop = False
        '
        'elephant_blue_75px
        '
        Me.elephant_blue_75px.BackColor = System.Drawing.Color.Transparent
        Me.elephant_blue_75px.Image = CType(resources.GetObject("elephant_blue_75px.Image"), System.Drawing.Image)
        Me.elephant_blue_75px.Location = New System.Drawing.Point(185, 238)
        Me.elephant_blue_75px.Name = "elephant_blue_75px"
        Me.elephant_blue_75px.Size = New System.Drawing.Size(75, 75)
        Me.elephant_blue_75px.TabIndex = 125
        Me.elephant_blue_75px.TabStop = False
        '
        'elephant_red_75px
        '
        Me.elephant_red_75px.BackColor = System.Drawing.Color.Transparent
        Me.elephant_red_75px.Image = CType(resources.GetObject("elephant_red_75px.Image"), System.Drawing.Image)
        Me.elephant_red_75px.Location = New System.Drawing.Point(185, 133)
        Me.elephant_red_75px.Name = "elephant_red_75px"
        Me.elephant_red_75px.Size = New System.Drawing.Size(75, 75)
        Me.elephant_red_75px.TabIndex = 126
        Me.elephant_red_75px.TabStop = False
        '
        'pb_rollback_gotfocus
        '
        Me.pb_rollback_gotfocus.Image = CType(resources.GetObject("pb_rollback_gotfocus.Image"), System.Drawing.Image)
        Me.pb_rollback_gotfocus.Location = New System.Drawing.Point(381, 403)
        Me.pb_rollback_gotfocus.Name = "pb_rollback_gotfocus"
        Me.pb_rollback_gotfocus.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_gotfocus.TabIndex = 466
        Me.pb_rollback_gotfocus.TabStop = False
        '
        'pb_rollback_active
        '
        Me.pb_rollback_active.Image = CType(resources.GetObject("pb_rollback_active.Image"), System.Drawing.Image)
        Me.pb_rollback_active.Location = New System.Drawing.Point(381, 371)
        Me.pb_rollback_active.Name = "pb_rollback_active"
        Me.pb_rollback_active.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_active.TabIndex = 465
        Me.pb_rollback_active.TabStop = False
        '
        'pb_rollback_inactive
        '
        Me.pb_rollback_inactive.Image = CType(resources.GetObject("pb_rollback_inactive.Image"), System.Drawing.Image)
        Me.pb_rollback_inactive.Location = New System.Drawing.Point(381, 339)
        Me.pb_rollback_inactive.Name = "pb_rollback_inactive"
        Me.pb_rollback_inactive.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_inactive.TabIndex = 464
        Me.pb_rollback_inactive.TabStop = False
        '
        'pb_draw_gotfocus
        '
        Me.pb_draw_gotfocus.Image = CType(resources.GetObject("pb_draw_gotfocus.Image"), System.Drawing.Image)
        Me.pb_draw_gotfocus.Location = New System.Drawing.Point(313, 369)
        Me.pb_draw_gotfocus.Name = "pb_draw_gotfocus"
        Me.pb_draw_gotfocus.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_gotfocus.TabIndex = 463
        Me.pb_draw_gotfocus.TabStop = False
        '
        'pb_draw_active
        '
        Me.pb_draw_active.Image = CType(resources.GetObject("pb_draw_active.Image"), System.Drawing.Image)
        Me.pb_draw_active.Location = New System.Drawing.Point(245, 369)
        Me.pb_draw_active.Name = "pb_draw_active"
        Me.pb_draw_active.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_active.TabIndex = 462
        Me.pb_draw_active.TabStop = False
        '
        'pb_draw_inactive
        '
        Me.pb_draw_inactive.Image = CType(resources.GetObject("pb_draw_inactive.Image"), System.Drawing.Image)
        Me.pb_draw_inactive.Location = New System.Drawing.Point(177, 369)
        Me.pb_draw_inactive.Name = "pb_draw_inactive"
        Me.pb_draw_inactive.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_inactive.TabIndex = 461
        Me.pb_draw_inactive.TabStop = False
        '
        'pb_yield_gotfocus
        '
        Me.pb_yield_gotfocus.Image = CType(resources.GetObject("pb_yield_gotfocus.Image"), System.Drawing.Image)
        Me.pb_yield_gotfocus.Location = New System.Drawing.Point(313, 339)
        Me.pb_yield_gotfocus.Name = "pb_yield_gotfocus"
        Me.pb_yield_gotfocus.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_gotfocus.TabIndex = 460
        Me.pb_yield_gotfocus.TabStop = False
        '
        'pb_yield_active
        '
        Me.pb_yield_active.Image = CType(resources.GetObject("pb_yield_active.Image"), System.Drawing.Image)
        Me.pb_yield_active.Location = New System.Drawing.Point(245, 339)
        Me.pb_yield_active.Name = "pb_yield_active"
        Me.pb_yield_active.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_active.TabIndex = 459
        Me.pb_yield_active.TabStop = False
        '
        'pb_yield_inactive
        '
        Me.pb_yield_inactive.Image = CType(resources.GetObject("pb_yield_inactive.Image"), System.Drawing.Image)
        Me.pb_yield_inactive.Location = New System.Drawing.Point(177, 339)
        Me.pb_yield_inactive.Name = "pb_yield_inactive"
        Me.pb_yield_inactive.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_inactive.TabIndex = 458
        Me.pb_yield_inactive.TabStop = False
        '
        'pb_new_game_gotfocus
        '
        Me.pb_new_game_gotfocus.Image = CType(resources.GetObject("pb_new_game_gotfocus.Image"), System.Drawing.Image)
        Me.pb_new_game_gotfocus.Location = New System.Drawing.Point(313, 42)
        Me.pb_new_game_gotfocus.Name = "pb_new_game_gotfocus"
        Me.pb_new_game_gotfocus.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_gotfocus.TabIndex = 468
        Me.pb_new_game_gotfocus.TabStop = False
        '
        'pb_new_game_active
        '
        Me.pb_new_game_active.Image = CType(resources.GetObject("pb_new_game_active.Image"), System.Drawing.Image)
        Me.pb_new_game_active.Location = New System.Drawing.Point(313, 74)
        Me.pb_new_game_active.Name = "pb_new_game_active"
        Me.pb_new_game_active.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_active.TabIndex = 467
        Me.pb_new_game_active.TabStop = False
        '
        'draw
        '
        Me.draw.BackColor = System.Drawing.Color.Transparent
        Me.draw.Image = CType(resources.GetObject("draw.Image"), System.Drawing.Image)
        Me.draw.Location = New System.Drawing.Point(313, 124)
        Me.draw.Name = "draw"
        Me.draw.Size = New System.Drawing.Size(75, 75)
        Me.draw.TabIndex = 469
        Me.draw.TabStop = False
        '
        'graphics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 561)
        Me.Controls.Add(Me.draw)
        Me.Controls.Add(Me.pb_new_game_gotfocus)
        Me.Controls.Add(Me.pb_new_game_active)
        Me.Controls.Add(Me.pb_rollback_gotfocus)
        Me.Controls.Add(Me.pb_rollback_active)
        Me.Controls.Add(Me.pb_rollback_inactive)
        Me.Controls.Add(Me.pb_draw_gotfocus)
        Me.Controls.Add(Me.pb_draw_active)
        Me.Controls.Add(Me.pb_draw_inactive)
        Me.Controls.Add(Me.pb_yield_gotfocus)
        Me.Controls.Add(Me.pb_yield_active)
        Me.Controls.Add(Me.pb_yield_inactive)
        Me.Controls.Add(Me.elephant_red_75px)
        Me.Controls.Add(Me.elephant_blue_75px)
        Me.Controls.Add(Me.elephants_grey_75px)
        Me.Controls.Add(Me.pb_red_lion)
        Me.Controls.Add(Me.pb_red_tiger)
        Me.Controls.Add(Me.pb_red_rat)
        Me.Controls.Add(Me.pb_red_cat)
        Me.Controls.Add(Me.pb_red_wolf)
        Me.Controls.Add(Me.pb_blue_panther)
        Me.Controls.Add(Me.pb_red_dog)
        Me.Controls.Add(Me.pb_blue_elephant)
        Me.Controls.Add(Me.pb_red_panther)
        Me.Controls.Add(Me.pb_blue_dog)
        Me.Controls.Add(Me.pb_red_elephant)
        Me.Controls.Add(Me.pb_blue_wolf)
        Me.Controls.Add(Me.pb_blue_lion)
        Me.Controls.Add(Me.pb_blue_cat)
        Me.Controls.Add(Me.pb_blue_tiger)
        Me.Controls.Add(Me.pb_blue_rat)
        Me.Name = "graphics"
        Me.Text = "graphics"
        CType(Me.pb_red_lion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_tiger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_rat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_cat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_wolf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_panther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_dog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_elephant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_panther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_dog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_elephant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_wolf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_lion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_cat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_tiger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_blue_rat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.elephants_grey_75px, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.elephant_blue_75px, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.elephant_red_75px, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.draw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pb_red_lion As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_tiger As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_rat As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_cat As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_wolf As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_panther As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_dog As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_elephant As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_panther As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_dog As System.Windows.Forms.PictureBox
    Friend WithEvents pb_red_elephant As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_wolf As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_lion As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_cat As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_tiger As System.Windows.Forms.PictureBox
    Friend WithEvents pb_blue_rat As System.Windows.Forms.PictureBox
    Friend WithEvents elephants_grey_75px As System.Windows.Forms.PictureBox
    Friend WithEvents elephant_blue_75px As System.Windows.Forms.PictureBox
    Friend WithEvents elephant_red_75px As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_inactive As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_inactive As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_inactive As System.Windows.Forms.PictureBox
    Friend WithEvents pb_new_game_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_new_game_active As System.Windows.Forms.PictureBox
    Friend WithEvents draw As System.Windows.Forms.PictureBox
End Class
