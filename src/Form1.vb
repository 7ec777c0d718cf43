' Runs a game screen: a timer advances the game by delegating each tick to PAct1, then ends play
' on goal, timeout or zero HP, and mirrors the character's stats into labels. Repainting the
' picture box draws through the shared drawings object. Key events also go to PAct1, and the
' restart menu rebuilds the shared state objects so that PAct1 sees the new ones.
Option Strict On 

Imports System.Data.OleDb

Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加してください。

    End Sub

    ''' <summary>
    ''' Declared before PAct1, so its field initializer receives these already-built instances.
    ''' </summary>
    Private drawings As New Drawing
    Private drawings2 As New Drawing2_Set 'Drawing2のクラス宣言
    Private img As Image 'canvasイメージ生成用

    Private time_counter As Integer = 0 'タイマーによる時間経過カウント
    Private Bg_Img As New Bg_image
    Private time_value As Integer = 200
    Private magic_A As New Magic_Action
    Private chara_status As New Character_Status 'キャラステータス

    'アクションクラス
    Dim PAct1 As New PAction1(drawings, Bg_Img, chara_status)

    ''New ;初期化が入るときは、New付で宣言して、下に初期化を行う
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        drawings.Drawings(e.Graphics)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'キャラステータス設定（現在選択中のキャラ）

        drawings.Chara_Info = chara_status.Chara1_info
        ' Must run before the next line, which reads the background that this call selects.
        PAct1.bg_image() '背景選択ルーチン

        PictureBox1.Image = Bg_Img.image_select   '選択背景の描写

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        time_counter += 1 'タイマー毎カウントアップ（for draw）

        '20ループ毎に時間減少
        If time_counter Mod 20 = 0 Then
            ' One time unit is lost every 20 ticks, so the starting 200 reaches zero after 4000
            ' ticks.
            time_value = time_value - 1
        End If
        PAct1.Timer1_Action(drawings) 'Timerイベント

        '☆ゴール判定
        If drawings.map_info.goal_v = True Then

            ' The three end checks are independent, so any one of them stops the timer.
            Timer1.Enabled = False

        End If

        '時間切れ判定
        If time_value <= 0 Then
            Timer1.Enabled = False
        End If

        'hp判定
        If drawings.Chara_Info.HP > 0 Then
            HP.Text = CStr(drawings.Chara_Info.HP)
        Else
            ' When HP is zero or below, the label shows "0" instead of a negative value.
            Timer1.Enabled = False
            HP.Text = "0"
        End If

        Speed_L.Text = CStr(drawings.Chara_Info.Speed) '速度
        Dist_L.Text = CStr(drawings.Distance) 'ゴールまでの距離
        Time_L.Text = CStr(time_value) 'ゴールまでの時間

        Magic_L.Text = CStr(drawings.Chara_Info.magic_value) '魔法ゲージ
        Magic_L2.Text = CStr(drawings.Chara_Info.magic_value2) '魔法ゲージ2
        Magic_L3.Text = CStr(drawings.Chara_Info.magic_value3) '魔法ゲージ3

        Defence_L.Text = CStr(drawings.Chara_Info.Defence_Now)
        Jump_L.Text = CStr(drawings.Chara_Info.Jump_now)

        ' Requests a repaint, which raises PictureBox1_Paint and draws the updated state.
        PictureBox1.Invalidate()

    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        PAct1.Key_down(e) 'Keydownイベント

        If e.KeyCode = Keys.Escape Then ' Escapeボタンによるタイマーの停止、再開

            ' Reads time_Act after Key_down has handled Escape, so the timer follows the state
            ' PAct1 has just set.
            If PAct1.time_Act = False Then
                Timer1.Enabled = False
            ElseIf PAct1.time_Act = True Then
                Timer1.Enabled = True
            End If

        End If

    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        PAct1.Key_up(e)       'Keyupイベント

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        'はじめから

        chara_status = New Character_Status() '一体目のキャラをデフォルト対象に設定
        ' Bg_Img and time_counter are kept, so the 20-tick countdown phase carries over into the
        ' new game.
        drawings = New Drawing() 'drawingsの初期化
        drawings.Chara_Info = chara_status.Chara1_info

        PAct1 = New PAction1(drawings, Bg_Img, chara_status) 'アクションクラスの初期化

        ' Restarts the timer even if the goal, timeout or HP check had stopped it.
        Timer1.Enabled = True '時間進行の再開
        time_value = 200

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        'すべてのスレッドを終了する
        End '強制終了

    End Sub
End Class
