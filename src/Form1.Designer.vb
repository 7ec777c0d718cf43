Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームは、コンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HP As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents HPL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Dist_L As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Speed_L As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Time_L As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Magic_L As System.Windows.Forms.Label
    Friend WithEvents Magic_L2 As System.Windows.Forms.Label
    Friend WithEvents Magic_L3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Defence_L As System.Windows.Forms.Label
    Friend WithEvents Jump_L As System.Windows.Forms.Label

    'メモ : 次のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更してください。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HPL = New System.Windows.Forms.Label
        Me.HP = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Dist_L = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Speed_L = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Time_L = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Magic_L = New System.Windows.Forms.Label
        Me.Magic_L2 = New System.Windows.Forms.Label
        Me.Magic_L3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Defence_L = New System.Windows.Forms.Label
        Me.Jump_L = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(104, 144)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 300)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'HPL
        '
        Me.HPL.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HPL.Location = New System.Drawing.Point(48, 32)
        Me.HPL.Name = "HPL"
        Me.HPL.Size = New System.Drawing.Size(88, 24)
        Me.HPL.TabIndex = 2
        Me.HPL.Text = "Hit Point"
        '
        'HP
        '
        Me.HP.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.HP.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HP.Location = New System.Drawing.Point(144, 32)
        Me.HP.Name = "HP"
        Me.HP.Size = New System.Drawing.Size(48, 24)
        Me.HP.TabIndex = 3
        Me.HP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem2})
        Me.MenuItem1.Text = "メニュー(&M)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "はじめから(&I)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "終了(&X)"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(256, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Distance"
        '
        'Dist_L
        '
        Me.Dist_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Dist_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Dist_L.Location = New System.Drawing.Point(368, 32)
        Me.Dist_L.Name = "Dist_L"
        Me.Dist_L.Size = New System.Drawing.Size(56, 23)
        Me.Dist_L.TabIndex = 5
        Me.Dist_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(72, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Speed"
        '
        'Speed_L
        '
        Me.Speed_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Speed_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Speed_L.Location = New System.Drawing.Point(168, 96)
        Me.Speed_L.Name = "Speed_L"
        Me.Speed_L.Size = New System.Drawing.Size(24, 23)
        Me.Speed_L.TabIndex = 7
        Me.Speed_L.Text = "0"
        Me.Speed_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(280, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Time"
        '
        'Time_L
        '
        Me.Time_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Time_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Time_L.Location = New System.Drawing.Point(368, 88)
        Me.Time_L.Name = "Time_L"
        Me.Time_L.Size = New System.Drawing.Size(48, 23)
        Me.Time_L.TabIndex = 9
        Me.Time_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Magic"
        '
        'Magic_L
        '
        Me.Magic_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Magic_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Magic_L.Location = New System.Drawing.Point(144, 64)
        Me.Magic_L.Name = "Magic_L"
        Me.Magic_L.Size = New System.Drawing.Size(16, 23)
        Me.Magic_L.TabIndex = 11
        Me.Magic_L.Text = "8"
        '
        'Magic_L2
        '
        Me.Magic_L2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Magic_L2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Magic_L2.Location = New System.Drawing.Point(168, 64)
        Me.Magic_L2.Name = "Magic_L2"
        Me.Magic_L2.Size = New System.Drawing.Size(16, 23)
        Me.Magic_L2.TabIndex = 12
        Me.Magic_L2.Text = "8"
        '
        'Magic_L3
        '
        Me.Magic_L3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Magic_L3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Magic_L3.Location = New System.Drawing.Point(192, 64)
        Me.Magic_L3.Name = "Magic_L3"
        Me.Magic_L3.Size = New System.Drawing.Size(16, 23)
        Me.Magic_L3.TabIndex = 13
        Me.Magic_L3.Text = "8"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(456, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Defence"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(472, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Jump"
        '
        'Defence_L
        '
        Me.Defence_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Defence_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Defence_L.Location = New System.Drawing.Point(552, 32)
        Me.Defence_L.Name = "Defence_L"
        Me.Defence_L.Size = New System.Drawing.Size(48, 23)
        Me.Defence_L.TabIndex = 16
        Me.Defence_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Jump_L
        '
        Me.Jump_L.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Jump_L.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Jump_L.Location = New System.Drawing.Point(552, 88)
        Me.Jump_L.Name = "Jump_L"
        Me.Jump_L.Size = New System.Drawing.Size(48, 23)
        Me.Jump_L.TabIndex = 17
        Me.Jump_L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(672, 489)
        Me.Controls.Add(Me.Jump_L)
        Me.Controls.Add(Me.Defence_L)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Magic_L3)
        Me.Controls.Add(Me.Magic_L2)
        Me.Controls.Add(Me.Magic_L)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Time_L)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Speed_L)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Dist_L)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HP)
        Me.Controls.Add(Me.HPL)
        Me.Controls.Add(Me.PictureBox1)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

End Class
