''' <summary>
''' Runs an endless order-taking game on the form. Load calls Title, Game and Ending in turn,
''' forever. Each of these waits in an Application.DoEvents loop until an event handler changes
''' shared state: Button1 sets NextStep, Timer1 counts Seigenjikan down, and correct menu clicks
''' raise Score. Initialize must run once before any GameInit, because GameInit shuffles Recept and
''' writes its names into the Menus items.
''' </summary>
Public Class Form1
    Dim NextStep As Boolean
    Dim Menus(30) As ToolStripMenuItem
    Dim Recept(50) As String
    Dim Seigenjikan As Integer
    Dim Score As Integer
    ''' <summary>
    ''' Load's loop never exits, so End is what stops the program when the window closes.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Randomize()
        Initialize()
        ' Each pass is one full round: title screen, timed play, result message. Nothing leaves
        ' this loop.
        Do
            Title()
            Game()
            Ending()
        Loop
    End Sub
    Public Sub Title()
        MenuStrip1.Visible = False
        Button1.Visible = True
        Button2.Visible = True

        NextStep = False
        ' Load has not returned yet, so the form only appears once it is shown here. It is set
        ' invisible first, since Mono maps the window only when Show changes Visible.
        Me.Visible = False
        Me.Show()
        ' This is a busy wait that only Button1_Click ends. DoEvents lets that click, and
        ' Button2's help box, be handled while Load is still running.
        Do Until NextStep
            Application.DoEvents()
        Loop
        Button1.Visible = False
        Button2.Visible = False
    End Sub

    Public Sub Game()
        GameInit()
        MenuStrip1.Visible = True
        Call ChumonSet()
        ' Timer1_Tick lowers Seigenjikan on each tick. Meanwhile DoEvents keeps menu clicks
        ' flowing to ITEM01_Click, which scores orders and draws new ones.
        Do Until Seigenjikan <= 0
            Application.DoEvents()
        Loop
        ' The timer is stopped so the counter does not keep falling into the next round. The label
        ' is forced to zero because the last tick may have shown a lower value.
        Timer1.Enabled = False
        lblSeigenjikan.Text = "残り時間:0"
        MenuStrip1.Visible = True
    End Sub
    Public Sub Ending()
        ' Selection moves to Menu4 and then back to Menu1, with DoEvents in between so the first
        ' selection is processed before the second. ITEM01_Click uses the same sequence after each
        ' correct order.
        Menu4.Select()
        Application.DoEvents()
        Menu1.Select()
        Dim EndMessage As String
        EndMessage = "今回のオーダー件数:" & Score & "品!! " & vbCrLf & vbCrLf
        ' The message depends on the score. For example, a score of 1 gets the first message, 9
        ' gets the second, and 10 or more gets the third.
        Select Case Score
            Case 0, 1
                EndMessage = EndMessage & "あれ?そんなにむずかしかった??"
            Case 2 To 9
                EndMessage = EndMessage & "お疲れ様でした。"
            Case Else
                EndMessage = EndMessage & "すごい!!!もしかして今後も" & vbCrLf & "この端末でもイケるんじゃね?"
        End Select
        MsgBox(EndMessage, MsgBoxStyle.Information, "BAKAPOS")

        lblChumon.Visible = False
        lblSeigenjikan.Visible = False
        lblScore.Visible = False
        Label1.Visible = False

    End Sub

    ''' <summary>
    ''' Both arrays are used from index 1. Index 0 of Menus and of Recept is never filled.
    ''' </summary>
    Public Sub Initialize()
        Menus(1) = ITEM01
        Menus(2) = ITEM02
        Menus(3) = ITEM03
        Menus(4) = ITEM04
        Menus(5) = ITEM05
        Menus(6) = ITEM06
        Menus(7) = ITEM07
        Menus(8) = ITEM08
        Menus(9) = ITEM09
        Menus(10) = ITEM10
        Menus(11) = ITEM11
        Menus(12) = ITEM12
        Menus(13) = ITEM13
        Menus(14) = ITEM14
        Menus(15) = ITEM15
        Menus(16) = ITEM16
        Menus(17) = ITEM17
        Menus(18) = ITEM18
        Menus(19) = ITEM19
        Menus(20) = ITEM20
        Menus(21) = ITEM21
        Menus(22) = ITEM22
        Menus(23) = ITEM23
        Menus(24) = ITEM24
        Menus(25) = ITEM25
        Menus(26) = ITEM26
        Menus(27) = ITEM27
        Menus(28) = ITEM28
        Menus(29) = ITEM29
        Menus(30) = ITEM30

        Recept(1) = "若鶏のから揚げ"
        Recept(2) = "イタリア風ハンバーグ"
        Recept(3) = "和風ハンバーグ"
        Recept(4) = "チーズハンバーグ"
        Recept(5) = "チキンカツ"
        Recept(6) = "とんかつ定食"
        Recept(7) = "和定食"
        Recept(8) = "コロッケ定食"
        Recept(9) = "きのこスパゲティ"
        Recept(10) = "スパゲティミートソース"
        Recept(11) = "スパゲティナポリタン"
        Recept(12) = "スパゲティカルボナーラ"
        Recept(13) = "牛肉うどん"
        Recept(14) = "カレー南蛮"
        Recept(15) = "味噌カツ膳"
        Recept(16) = "豚肉しょうが焼き"
        Recept(17) = "ハッピー定食"
        Recept(18) = "天ぷらそば"
        Recept(19) = "トマトピッツァ"
        Recept(20) = "エビフライ"
        Recept(21) = "和風サラダ"
        Recept(22) = "中華風サラダ"
        Recept(23) = "冷麺"
        Recept(24) = "山菜そば"
        Recept(25) = "コーンスープ"
        Recept(26) = "タイ風カレー"
        Recept(27) = "シーフードドリア"
        Recept(28) = "イタリアンドリア"
        Recept(29) = "中華風スープ"
        Recept(30) = "シーフードチャウダー"
        Recept(31) = "クリームシチュー"
        Recept(32) = "きのこシチュー"
        Recept(33) = "ライス"
        Recept(34) = "ライス大盛"
        Recept(35) = "お子様セット"
        Recept(36) = "フライドポテト"
        Recept(37) = "煮込みうどん"
        Recept(38) = "サーモンステーキ"
        Recept(39) = "チキンステーキ"
        Recept(40) = "抹茶セット"
        Recept(41) = "白玉アイス"
        Recept(42) = "ストロベリーパフェ"
        Recept(43) = "チーズケーキ"
        Recept(44) = "ストロベリーケーキ"
        Recept(45) = "チョコレートパフェ"
        Recept(46) = "ソフトクリーム"
        Recept(47) = "アイスコーヒー"
        Recept(48) = "クリームソーダ"
        Recept(49) = "生ビール"
        Recept(50) = "オレンジジュース"

    End Sub
    Public Sub GameInit()
        Dim Temp As String, R1 As Integer, R2 As Integer
        For i = 1 To 50
            ' Rnd returns a value in [0,1), so each index falls between 1 and 50. Fifty random
            ' pair swaps are made, and a pair with R1 = R2 changes nothing. Recept stays shuffled
            ' across rounds, so each round starts from the previous order.
            R1 = Int(Rnd() * 50) + 1
            R2 = Int(Rnd() * 50) + 1
            Temp = Recept(R1)
            Recept(R1) = Recept(R2)
            Recept(R2) = Temp
        Next

        ' Only the first 30 shuffled names reach menu items. The other 20 do not appear this
        ' round.
        For i = 1 To 30
            Menus(i).Text = Recept(i)
        Next
        Seigenjikan = 60 '制限時間
        Score = 0
        Label1.Visible = True
        lblChumon.Visible = True
        lblSeigenjikan.Text = "残り時間:60"
        Timer1.Enabled = True

        lblSeigenjikan.Visible = True
        lblScore.Text = "オーダー:0"
        lblScore.Visible = True
    End Sub
    ''' <summary>
    ''' ToolStripItem.ToString returns the item's Text, so the clicked item's name is compared with
    ''' the current order. A wrong item changes nothing and costs nothing.
    ''' </summary>
    Private Sub ITEM01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ITEM01.Click, ITEM02.Click, ITEM03.Click, ITEM04.Click, ITEM05.Click, ITEM06.Click, ITEM07.Click, ITEM09.Click, ITEM10.Click, ITEM11.Click, ITEM12.Click, ITEM13.Click, ITEM14.Click, ITEM15.Click, ITEM16.Click, ITEM17.Click, ITEM18.Click, ITEM19.Click, ITEM20.Click, ITEM21.Click, ITEM22.Click, ITEM23.Click, ITEM24.Click, ITEM25.Click, ITEM26.Click, ITEM27.Click, ITEM28.Click, ITEM29.Click, ITEM30.Click, ITEM08.Click
        If sender.ToString = lblChumon.Text Then
            Score = Score + 1
            lblScore.Text = "オーダー:" & Score.ToString
            Call ChumonSet()
            Menu4.Select()
            Application.DoEvents()
            Menu1.Select()
        End If
    End Sub
    Public Sub ChumonSet()
        ' The order is drawn only from Recept(1) to Recept(30), the names GameInit placed on menu
        ' items, so it can always be found in the menu. The same order can come up twice in a row.
        lblChumon.Text = Recept(Int(Rnd() * 30) + 1)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This ends the waiting loop in Title.
        NextStep = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MsgBox("ここは、とあるファミリーレストラン。" & vbCrLf & "この店では、最近、お客の注文を受けるときに使う「ハンディターミナル」を新調したのだが、" & vbCrLf & "業者のミスで「非常～～～に使いにくい」ものが届いてしまった。" & vbCrLf & "すぐさま交換の手続きをしたが、すぐには取替えは効かない。" & vbCrLf & "仕方が無い、使いやすいハンディターミナルが届くまではこの端末で我慢だ!!" & vbCrLf & vbCrLf & "お客からの注文を、変な階層構造になっているメニューから探し出し、クリックしなければならない!" & vbCrLf & "この、おかしな端末を使って、お客の注文を一分間でいくつ処理が出来るか!?" & vbCrLf & "さぁ、チャレンジ!!", MsgBoxStyle.Information, "BAKAPOS - PrireZa(C)2008 Draderel Project")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Game's loop ends once this value reaches 0.
        Seigenjikan = Seigenjikan - 1
        lblSeigenjikan.Text = "残り時間:" & Seigenjikan.ToString
    End Sub
End Class
