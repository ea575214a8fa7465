<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Restoregame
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
        Me.lv = New System.Windows.Forms.ListView()
        Me.col_id = New System.Windows.Forms.ColumnHeader()
        Me.col_date = New System.Windows.Forms.ColumnHeader()
        Me.col_description = New System.Windows.Forms.ColumnHeader()
        Me.lbl_game_id = New System.Windows.Forms.Label()
        Me.txt_game_id = New System.Windows.Forms.TextBox()
        Me.lbl_date = New System.Windows.Forms.Label()
        Me.txt_date = New System.Windows.Forms.TextBox()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.txt_description = New System.Windows.Forms.TextBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.btn_restore = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_id, Me.col_date, Me.col_description})
        Me.lv.FullRowSelect = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(20, 20)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(480, 200)
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'col_id
        '
        Me.col_id.Text = "Id"
        Me.col_id.Width = 50
        '
        'col_date
        '
        Me.col_date.Text = "Date"
        Me.col_date.Width = 130
        '
        'col_description
        '
        Me.col_description.Text = "Description"
        Me.col_description.Width = 280
        '
        'lbl_game_id
        '
        Me.lbl_game_id.AutoSize = True
        Me.lbl_game_id.Location = New System.Drawing.Point(20, 233)
        Me.lbl_game_id.Name = "lbl_game_id"
        Me.lbl_game_id.TabIndex = 4
        Me.lbl_game_id.Text = "Game Id:"
        '
        'txt_game_id
        '
        Me.txt_game_id.Location = New System.Drawing.Point(110, 230)
        Me.txt_game_id.Name = "txt_game_id"
        Me.txt_game_id.ReadOnly = True
        Me.txt_game_id.Size = New System.Drawing.Size(80, 20)
        Me.txt_game_id.TabIndex = 5
        '
        'lbl_date
        '
        Me.lbl_date.AutoSize = True
        Me.lbl_date.Location = New System.Drawing.Point(20, 263)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.TabIndex = 6
        Me.lbl_date.Text = "Date:"
        '
        'txt_date
        '
        Me.txt_date.Location = New System.Drawing.Point(110, 260)
        Me.txt_date.Name = "txt_date"
        Me.txt_date.ReadOnly = True
        Me.txt_date.Size = New System.Drawing.Size(150, 20)
        Me.txt_date.TabIndex = 7
        '
        'lbl_description
        '
        Me.lbl_description.AutoSize = True
        Me.lbl_description.Location = New System.Drawing.Point(20, 293)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.TabIndex = 8
        Me.lbl_description.Text = "Description:"
        '
        'txt_description
        '
        Me.txt_description.Location = New System.Drawing.Point(110, 290)
        Me.txt_description.Name = "txt_description"
        Me.txt_description.ReadOnly = True
        Me.txt_description.Size = New System.Drawing.Size(390, 20)
        Me.txt_description.TabIndex = 9
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(20, 330)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(140, 23)
        Me.btn_cancel.TabIndex = 10
        Me.btn_cancel.Text = "&Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_remove
        '
        Me.btn_remove.Location = New System.Drawing.Point(200, 330)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(140, 23)
        Me.btn_remove.TabIndex = 11
        Me.btn_remove.Text = "Re&move Game"
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'btn_restore
        '
        Me.btn_restore.Enabled = False
        Me.btn_restore.Location = New System.Drawing.Point(360, 330)
        Me.btn_restore.Name = "btn_restore"
        Me.btn_restore.Size = New System.Drawing.Size(140, 23)
        Me.btn_restore.TabIndex = 12
        Me.btn_restore.Text = "&Restore Game"
        Me.btn_restore.UseVisualStyleBackColor = True
        '
        'Restoregame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 370)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_restore)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.txt_description)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.txt_date)
        Me.Controls.Add(Me.lbl_date)
        Me.Controls.Add(Me.txt_game_id)
        Me.Controls.Add(Me.lbl_game_id)
        Me.Controls.Add(Me.lv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Restoregame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Restore Game"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents col_id As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_date As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_description As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_game_id As System.Windows.Forms.Label
    Friend WithEvents txt_game_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_date As System.Windows.Forms.Label
    Friend WithEvents txt_date As System.Windows.Forms.TextBox
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents txt_description As System.Windows.Forms.TextBox
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents btn_restore As System.Windows.Forms.Button
End Class
