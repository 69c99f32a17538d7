' Runs a 7 by 7 number puzzle in which every row and column must hold 1 to 7 exactly once and must
' match sum clues shown between neighbouring cells. The load handler builds the grid of clickable
' text boxes and clue labels. The grid's values live in Pattern.Num, and the clues for the current
' pattern CPtn are copied from the Pattern tables into Pattern.HorizontalGrid and Pattern.Tate.
' Clicks change Pattern.Num and its box together, and the Done button checks the whole grid
' against the rules. Games can be saved to and reloaded from tab-separated .np2 text files.
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class frmNumPla1

    Private Declare Function PlaySound Lib "winmm.dll" _
            Alias "PlaySoundA" _
            (ByVal lpszName As String, _
            ByVal hModule As Integer, _
            ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' The 49 cell boxes in row-major order: the cell in row r, column c is at index c + r * 7, so
    ''' row 2, column 3 is index 17.
    ''' </summary>
    Private txt() As TextBox
    ''' <summary>
    ''' The 42 labels for horizontal sum clues, six per row, each sitting between two cells in a
    ''' row; the clue after column c on row r is at index c + r * 6.
    ''' </summary>
    Private Ylbl() As Label
    ''' <summary>
    ''' The 42 labels for vertical sum clues, seven per gap, each below a cell; the clue below row r
    ''' in column c is at index c + r * 7.
    ''' </summary>
    Private Tlbl() As Label
    ''' <summary>
    ''' Shared by the pattern choice and by the random jumps in the winning animation.
    ''' </summary>
    Private oRand As New Random
    ''' <summary>
    ''' The current clue pattern number, from 0 to 4; it is kept by the restart command and written
    ''' to save files.
    ''' </summary>
    Private CPtn As Integer

    '新規ゲーム
    Private Sub frmNumPla1_Load( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles MyBase.Load

        '画面サイズ変更
        Me.Width = 453
        Me.Height = 503

        '「完全制覇」の位置変更
        btnDone.Left = Me.Width - 105
        ' Keeps the Done button 105 pixels from the right edge and 80 from the bottom of the 453
        ' by 503 form.
        btnDone.Top = Me.Height - 80

        'ナンプレパターンの選択, 初期化処理, ナンプレパターンの挿入, テキストボックスの初期化
        ChoosePattern()
        ' InitProcess must run before InsertPattern, because InsertPattern writes into the labels
        ' it creates, and ChoosePattern must come first to set CPtn.
        InitProcess()
        InsertPattern()
        TxtClear()

    End Sub

    '　ナンプレパターンの選択
    Private Sub ChoosePattern()

        'ナンプレパターン選択
        CPtn = oRand.Next(0, 5)
        ' Next(0, 5) already returns 0 to 4, so CPtn stays in that range.
        If CPtn > 3 Then
            CPtn = 4
        End If

    End Sub

    ' 初期化処理
    Private Sub InitProcess()

        '配列初期化
        ArrayInit()

        'テキストボックス配列初期化
        ReDim txt(48)
        ' Six gaps per row times seven rows gives 42 labels for each clue direction.
        ReDim Ylbl(41)
        ReDim Tlbl(41)

        '一時的にオブジェクトの描画を中断
        SuspendLayout()

        'テキストボックスオブジェクトのセット
        With Me
            Dim I As Integer
            Dim J As Integer

            For J = 0 To 6
                For I = 0 To 5
                    ' Each row J gets its first six boxes here along with the clue label to the
                    ' right of each of them and the clue label below the cell at row I, column J;
                    ' the seventh box has no right-hand clue and is added after this loop.
                    .txt(I + J * 7) = New TextBox()
                    .Ylbl(I + J * 6) = New Label()
                    .Tlbl(J + I * 7) = New Label()
                    .txt(I + J * 7).Text = ""
                    .Ylbl(I + J * 6).Text = ""
                    .Tlbl(J + I * 7).Text = ""
                    ' Names are 1-based and unique among the boxes; txt_Click finds a clicked box
                    ' by comparing this Name.
                    .txt(I + J * 7).Name = (J * 7 + I + 1).ToString
                    .Ylbl(I + J * 6).Name = (J * 6 + I + 1).ToString
                    .Tlbl(J + I * 7).Name = (I * 7 + J + 1).ToString
                    .txt(I + J * 7).Size = New Size(30, 30)
                    .Ylbl(I + J * 6).Size = New Size(22, 23)
                    .Tlbl(J + I * 7).Size = New Size(22, 23)
                    .txt(I + J * 7).ReadOnly = True
                    .txt(I + J * 7).BackColor = Color.White
                    .txt(I + J * 7).Font = New Font("MS UI Gothic", 17)
                    .Ylbl(I + J * 6).Font = New Font("MS UI Gothic", 10)
                    .Tlbl(J + I * 7).Font = New Font("MS UI Gothic", 10)
                    .txt(I + J * 7).Location = New Point(24 + 59 * I, 31 + 58 * J)
                    .Ylbl(I + J * 6).Location = New Point(57 + 59 * I, 35 + 58 * J)
                    ' Vertical labels sit at y = 68 + 58 * I, just under the boxes of row I, which
                    ' start at 31 + 58 * I.
                    .Tlbl(J + I * 7).Location = New Point(28 + 59 * J, 68 + 58 * I)
                    .txt(I + J * 7).BorderStyle = BorderStyle.FixedSingle
                    AddHandler .txt(I + J * 7).Click, AddressOf .txt_Click
                    .txt(I + J * 7).TextAlign = HorizontalAlignment.Center
                    .Ylbl(I + J * 6).TextAlign = ContentAlignment.MiddleCenter
                    .Tlbl(J + I * 7).TextAlign = ContentAlignment.TopCenter
                Next

                ' Column 6 is the last cell in each row; it is placed at x = 378, the same spacing
                ' as 24 + 59 * 6.
                .txt(6 + J * 7) = New TextBox()
                .txt(6 + J * 7).Text = ""
                .txt(6 + J * 7).Name = (J * 7 + 6 + 1).ToString
                .txt(6 + J * 7).Size = New Size(30, 30)
                .txt(6 + J * 7).ReadOnly = True
                .txt(6 + J * 7).BackColor = Color.White
                .txt(6 + J * 7).Font = New Font("MS UI Gothic", 17)
                .txt(6 + J * 7).Location = New Point(378, 31 + 58 * J)
                .txt(6 + J * 7).BorderStyle = BorderStyle.FixedSingle
                AddHandler .txt(6 + J * 7).Click, AddressOf .txt_Click
                .txt(6 + J * 7).TextAlign = HorizontalAlignment.Center

            Next

            'コントロールの追加
            .Controls.AddRange(.txt)
            ' ResumeLayout(False) below resumes layout without forcing an immediate layout pass.
            .Controls.AddRange(.Ylbl)
            .Controls.AddRange(.Tlbl)
        End With

        'オブジェクトの描画再開
        ResumeLayout(False)

    End Sub

    '配列の初期化
    Private Sub ArrayInit()

        ' Num is indexed (column, row); HorizontalGrid is (gap column 0 to 5, row) and Tate is
        ' (column, gap row 0 to 5), the same orders btnDone_Click uses.
        ReDim Pattern.Num(6, 6)
        ReDim Pattern.HorizontalGrid(5, 6)
        ReDim Pattern.Tate(6, 5)
        For I = 0 To 6
            For J = 0 To 5
                Pattern.Num(J, I) = 0
                Pattern.HorizontalGrid(J, I) = 0
                Pattern.Tate(I, J) = 0
            Next
            Pattern.Num(6, I) = 0
        Next

    End Sub

    '　ナンプレパターンの挿入
    Private Sub InsertPattern()

        For J = 0 To 6
            For I = 0 To 5
                '横
                Dim xy As Integer = J * 6 + I
                Pattern.HorizontalGrid(I, J) = Pattern.HorizontalPatterns(CPtn, xy)
                If Pattern.HorizontalPatterns(CPtn, xy) <> 0 Then
                    Ylbl(xy).Text = Pattern.HorizontalGrid(I, J).ToString
                Else
                    Ylbl(xy).Text = ""
                End If
                '縦
                Dim yx As Integer = I * 7 + J
                Pattern.Tate(J, I) = Pattern.VerticalPatterns(CPtn, yx)
                If Pattern.VerticalPatterns(CPtn, yx) <> 0 Then
                    Tlbl(yx).Text = Pattern.Tate(J, I).ToString
                Else
                    Tlbl(yx).Text = ""
                End If
            Next
        Next

    End Sub

    'テキストボックスの初期化
    Private Sub TxtClear()

        ' Only the displayed text is cleared; callers reset Pattern.Num through ArrayInit so the
        ' boxes and the values agree.
        For I = 0 To 48
            txt(I).Text = ""
        Next

    End Sub

    'テキストボックスをクリックした時の処理
    Private Sub txt_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs)

        'クリックされたテキストボックスの位置検索
        Dim ps As Integer = -1
        ' The search relies on the unique names set in InitProcess; it stops at the first match.
        For I = 0 To 48
            If txt(I).Name = CType(sender, TextBox).Name Then
                '検索に成功したら、変数にインデックスを設定
                ps = I
                Exit For
            End If
        Next

        '検索に失敗したら終了
        If ps < 0 Or ps > 48 Then
            Exit Sub
        End If

        'テキストボックスの座標計算
        Dim y As Integer = ps \ 7
        ' Index 17 gives row 2, column 3, read as Pattern.Num(3, 2). A plain click adds one with
        ' no upper limit, so values above 7 can be entered and are only rejected by btnDone_Click.
        Dim x As Integer = ps Mod 7

        '入力値の計算
        If My.Computer.Keyboard.ShiftKeyDown Then

            '左シフトキーダウン時は入力値を1つずつ減らす
            If Pattern.Num(x, y) > 0 Then
                ' A Shift-click lowers the value only while it is above zero, so values never go
                ' negative; reaching zero blanks the box.
                Pattern.Num(x, y) = Pattern.Num(x, y) - 1
                If Pattern.Num(x, y) > 0 Then
                    'テキストボックスに反映
                    txt(ps).Text = Pattern.Num(x, y).ToString
                Else
                    'テキストボックスに反映
                    txt(ps).Text = ""
                End If
            End If
        Else

            '通常のクリック時は入力値を1つずつ増やす
            Pattern.Num(x, y) = Pattern.Num(x, y) + 1
            'テキストボックスに反映
            txt(ps).Text = Pattern.Num(x, y).ToString
        End If
    End Sub

    '終了クリック時の処理
    Private Sub 終了XToolStripMenuItem_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles 終了XToolStripMenuItem.Click

        'アプリケーションの終了
        End

    End Sub

    '新規ゲームクリック時の処理
    Private Sub 新規ゲームNToolStripMenuItem1_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles 新規ゲームNToolStripMenuItem1.Click

        'ナンプレパターンの選択
        ChoosePattern()

        '配列初期化
        ArrayInit()

        'ナンプレパターンの挿入
        InsertPattern()

        'テキストボックスの初期化
        TxtClear()

    End Sub

    'げーむのやり直しクリック時の処理
    Private Sub げーむのやり直しRToolStripMenuItem_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles げーむのやり直しRToolStripMenuItem.Click

        '配列初期化
        ArrayInit()

        'ナンプレパターンの挿入
        InsertPattern()

        'テキストボックスの初期化
        TxtClear()

    End Sub

    '完成クリック時の処理
    Private Sub btnDone_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles btnDone.Click

        ' Checks run in a fixed order: row sums, row duplicates, horizontal clues, column sums,
        ' column duplicates, vertical clues; the first failure shows ErrMsg and ends the check.
        Dim I, J, A As Integer

        'エラーフラグの初期化
        Dim ErrFlag As Boolean = True

        '横軸チェック
        For I = 0 To 6
            '横軸の数字の合計
            Dim Sum As Integer = 0

            '横軸の数字の合計の計算
            For J = 0 To 6
                ' Each row must add up to 28, which is 1 + 2 + ... + 7.
                Sum += Pattern.Num(J, I)
            Next

            '横軸の数字の合計がエラーの場合の処理
            If Sum <> 28 Then
                ErrMsg()
                Exit Sub
            End If
        Next

        'ダブリチェック用配列の初期化
        ReDim Pattern.DupFlag(7)

        '横軸チェック
        For I = 0 To 6
            ' A sum of 28 can still hold repeats such as 1, 1, 5, 5, 5, 5, 6, so each row is also
            ' checked for distinct values.
            For J = 0 To 6
                Pattern.DupFlag(J) = 0
            Next
            For J = 0 To 6
                A = Pattern.Num(J, I)
                ' The range check must come before DupFlag(A - 1) is indexed, so zero or oversized
                ' values cannot reach an out-of-range index.
                If A < 1 Or A > 7 Then
                    ErrMsg()
                    Exit Sub
                End If
                If Pattern.DupFlag(A - 1) <> 0 Then
                    ErrMsg()
                    Exit Sub
                Else
                    Pattern.DupFlag(A - 1) = 1
                End If
            Next
        Next

        '横軸チェック
        For I = 0 To 6
            For J = 0 To 5
                ' A is the sum of a cell and its right-hand neighbour; for example a clue of 9
                ' after column 2 passes with 4 and 5.
                A = Pattern.Num(J, I) + Pattern.Num(J + 1, I)
                ' A clue of zero means that gap has no clue and is skipped.
                If Pattern.HorizontalGrid(J, I) <> 0 Then
                    If Pattern.HorizontalGrid(J, I) <> A Then
                        ErrMsg()
                        Exit Sub
                    End If
                End If
            Next
        Next

        '縦軸チェック
        For J = 0 To 6
            '縦軸の数字の合計
            Dim Sum As Integer = 0

            '縦軸の数字の合計の計算
            For I = 0 To 6
                ' The column checks repeat the row checks with the loop roles swapped, reading
                ' Num(J, I) down column J.
                Sum += Pattern.Num(J, I)
            Next

            '縦軸の数字の合計
            If Sum <> 28 Then
                ErrMsg()
                Exit Sub
            End If
        Next

        'ダブリチェック用配列の初期化
        ReDim Pattern.DupFlag(7)

        '縦軸チェック
        For J = 0 To 6
            For I = 0 To 6
                'フラグのクリア
                Pattern.DupFlag(I) = 0
            Next
            For I = 0 To 6
                A = Pattern.Num(J, I)
                If A < 1 Or A > 7 Then
                    ErrMsg()
                    Exit Sub
                End If
                If Pattern.DupFlag(A - 1) <> 0 Then
                    ErrMsg()
                    Exit Sub
                Else
                    Pattern.DupFlag(A - 1) = 1
                End If
            Next
        Next

        '縦軸チェック
        For J = 0 To 6
            For I = 0 To 5
                ' A is the sum of a cell and the cell below it, compared with the Tate clue for
                ' that gap when the clue is nonzero.
                A = Pattern.Num(J, I) + Pattern.Num(J, I + 1)
                If Pattern.Tate(J, I) <> 0 Then
                    If Pattern.Tate(J, I) <> A Then
                        ErrMsg()
                        Exit Sub
                    End If
                End If
            Next
        Next

        'テキストボックス、ラベルのイベント
        For I = 0 To 48
            ' On success the grid is hidden so the five pictures can be shown over the whole form.
            txt(I).Visible = False
        Next
        For I = 0 To 41
            Ylbl(I).Visible = False
            Tlbl(I).Visible = False
        Next

        'ピクチャー
        Pic1.Visible = True
        Pic2.Visible = True
        Pic3.Visible = True
        Pic4.Visible = True
        Pic5.Visible = True

        '再描画
        Application.DoEvents()

        ' SoundPlayer.Play does not block, so the sound keeps running during the animation below.
        Dim strm As System.IO.Stream = My.Resources.progres
        Dim player As New System.Media.SoundPlayer(strm)
        player.Play()

        '動く
        MovePictures()

        'ピクチャーの座標移動
        Pic1.Top = 50
        ' Lines the five pictures up side by side and centred: with a form width of 453 and
        ' pictures 80 wide, the first left edge is (453 - 400) \ 2 = 26 and the rest follow at
        ' 106, 186, 266 and 346.
        Pic1.Left = (Me.Width - Pic1.Width * 5) \ 2
        Pic2.Top = Pic1.Top
        Pic2.Left = (Me.Width - Pic2.Width * 5) \ 2 + Pic2.Width
        Pic3.Top = Pic1.Top
        Pic3.Left = (Me.Width - Pic3.Width * 5) \ 2 + Pic3.Width * 2
        Pic4.Top = Pic1.Top
        Pic4.Left = (Me.Width - Pic4.Width * 5) \ 2 + Pic4.Width * 3
        Pic5.Top = Pic1.Top
        Pic5.Left = (Me.Width - Pic5.Width * 5) \ 2 + Pic5.Width * 4

        '再描画
        Application.DoEvents()

        MsgBox("ナンプレ完全制覇おめでとうございます。" & vbCrLf & _
                "別のパターンにも挑戦してください。" & vbCrLf & _
                "また、新しいゲームも順次取り揃える予定です。" & vbCrLf & _
                "乞うご期待！！", vbOKOnly, _
                "ナンプレ２")
        ' The player is disposed only after the modal message box closes.
        player.Dispose()

        'ピクチャーを外してテキストボックス、ラベルを明ける
        Pic1.Visible = False
        Pic2.Visible = False
        Pic3.Visible = False
        Pic4.Visible = False
        Pic5.Visible = False
        For I = 0 To 48
            txt(I).Visible = True
        Next
        For I = 0 To 41
            Ylbl(I).Visible = True
            Tlbl(I).Visible = True
        Next

    End Sub

    'エラーメッセージ表示
    Private Sub ErrMsg()

        ' Plays the error sound without blocking and disposes the player only after the message
        ' box is closed.
        Dim strmErr As System.IO.Stream = My.Resources._ERROR
        Dim player As New System.Media.SoundPlayer(strmErr)
        player.Play()
        MsgBox("答えが間違っています。", vbOKOnly, "ナンプレ２")
        player.Dispose()
    End Sub


    ''' <summary>
    ''' Moves the five pictures to random spots 25 times, 200 milliseconds apart, for about five
    ''' seconds, pumping events so each move is painted.
    ''' </summary>
    Private Sub MovePictures()


        For X As Integer = 1 To 25

            ' The top is a random fraction from 0 to 0.99 of the free height less 26; with 417
            ' free pixels and a draw of 40 it is 166.8, stored as 167. It is then raised to at
            ' least 26.
            Pic1.Top = (Me.Height - Pic1.Height - 26) * oRand.Next(0, 100) / 100
            If Pic1.Top < 26 Then
                Pic1.Top = 26
            End If
            Pic1.Left = (Me.Width - Pic1.Width) * oRand.Next(0, 100) / 100

            Pic2.Top = (Me.Height - Pic2.Height - 26) * oRand.Next(0, 100) / 100
            If Pic2.Top < 26 Then
                Pic2.Top = 26
            End If
            Pic2.Left = (Me.Width - Pic2.Width) * oRand.Next(0, 100) / 100

            Pic3.Top = (Me.Height - Pic3.Height - 26) * oRand.Next(0, 100) / 100
            If Pic3.Top < 26 Then
                Pic3.Top = 26
            End If
            Pic3.Left = (Me.Width - Pic3.Width) * oRand.Next(0, 100) / 100

            Pic4.Top = (Me.Height - Pic4.Height - 26) * oRand.Next(0, 100) / 100
            If Pic4.Top < 26 Then
                Pic4.Top = 26
            End If
            Pic4.Left = (Me.Width - Pic4.Width) * oRand.Next(0, 100) / 100

            Pic5.Top = (Me.Height - Pic5.Height - 26) * oRand.Next(0, 100) / 100
            If Pic5.Top < 26 Then
                Pic5.Top = 26
            End If
            Pic5.Left = (Me.Width - Pic5.Width) * oRand.Next(0, 100) / 100

            Application.DoEvents()
            ' Sleeping on the form's thread freezes input between moves; DoEvents just before
            ' keeps the window painted.
            Thread.Sleep(200)
        Next

    End Sub

    '名前をつけて保存クリック時の処理
    Private Sub ゲームの保存SToolStripMenuItem_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles ゲームの保存SToolStripMenuItem.Click

        ' Writes the pattern number and a tab, then seven rows of comma-separated values, each row
        ' ending with a tab, for example "3<TAB>1,2,3,4,5,6,7<TAB>...".
        Dim fn2 As String
        Dim I, J As Integer
        Dim stmp, fn As String

        Dim ret As DialogResult
        With SFD
            'タイトルを設定する
            .FileName = ""
            .Title = "ゲームの保存"
            '[ファイルの種類]に表示される選択肢を指定する
            .Filter = "ナンプレファイル (*.np2)|*.np2"
            '[ファイル名]に表示する初期ディレクトリを指定する
            .InitialDirectory = My.Application.Info.DirectoryPath
            'ダイアログを表示する
            ret = SFD.ShowDialog()
            'ファイルが選択されなかった（【キャンセル】ボタンが押された）
            '場合は終了する
            If ret = DialogResult.Cancel Then
                Exit Sub
            End If
            '選択されたファイル名を取得する
            fn = .FileName
            fn2 = New System.IO.DirectoryInfo(.FileName).Name
        End With

        '保存する文字列の作成
        stmp = CPtn.ToString + vbTab
        For I = 0 To 6
            For J = 0 To 6
                stmp = stmp + Pattern.Num(J, I).ToString
                If J <> 6 Then
                    stmp = stmp + ","
                End If
            Next
            ' Any existing file is deleted first, so writing with append set to True produces a
            ' fresh file.
            stmp += vbTab
        Next

        'ファイルの存在確認
        If File.Exists(fn) Then
            '存在すれば
            'ファイルを削除
            File.Delete(fn)
        End If

        '保存する文字列をファイルへ書き出す
        My.Computer.FileSystem.WriteAllText(fn, stmp, True)

    End Sub

    '保存したゲームを開くをクリックした時の処理
    Private Sub 保存したゲームを開くOToolStripMenuItem_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
            ) Handles 保存したゲームを開くOToolStripMenuItem.Click

        Dim fname As String
        Dim sTemp As String
        Dim myArray() As String
        Dim myArray2() As String
        Dim I, J, ps, nPtn As Integer
        Dim nNum(,) As Integer

        'ダイアログへ
        With OFD
            'ファイル名の初期値指定
            .FileName = ""
            '初期表示するディレックトリの指定
            .InitialDirectory = My.Application.Info.DirectoryPath
            If .ShowDialog() = DialogResult.OK Then
                'ファイル名を取得
                fname = OFD.FileName
            Else
                Exit Sub
            End If
        End With

        'ファイルの読み込み
        sTemp = My.Computer.FileSystem.ReadAllText(fname)

        '中身がない場合の処理
        If sTemp = "" Then
            'エラーメッセージ表示
            MsgBox("ファイルの内容が正しくありません。", _
                    vbOKOnly, "ナンプレ２")
            ' Splitting on tabs gives the pattern number, seven row strings, and an empty field
            ' after the last tab.
            Exit Sub
        End If

        'タブによりデータ分離
        myArray = Split(sTemp, vbTab)

        ' Bad numbers, a pattern number outside 0 to 4 or missing fields throw inside this block,
        ' before CPtn and Pattern.Num change, and are reported by the single message in Catch.
        Try
            'パターンナンバー取得
            nPtn = Int32.Parse(myArray(0))
            ' Values from 0 to 4 are the same range ChoosePattern produces.
            If nPtn < 0 Or nPtn > 4 Then Throw New FormatException()
            'データ整形
            ReDim nNum(6, 6)
            ' Every row must have at least seven comma-separated integers; extra fields are
            ' ignored and cell values are not range-checked here.
            For I = 0 To 6
                'カンマにより分離
                myArray2 = Split(myArray(I + 1), ",")
                For J = 0 To 6
                    'ナンプレ検査用データ
                    nNum(J, I) = Int32.Parse(myArray2(J))
                Next
            Next
            ' CPtn and Pattern.Num are replaced only after every field has parsed, so a bad file
            ' leaves the current game as it was.
            CPtn = nPtn
            Pattern.Num = nNum

            'ナンプレパターンの挿入
            InsertPattern()

            'テキストボックスの初期化
            TxtClear()

            '入力文字列に対するデータ作成
            For I = 0 To 6
                For J = 0 To 6
                    ps = I * 7 + J
                    ' Zero or negative values show as blank boxes, as a cleared cell does after a
                    ' click.
                    If Pattern.Num(J, I) > 0 Then
                        txt(ps).Text = Pattern.Num(J, I).ToString
                    Else
                        txt(ps).Text = ""
                    End If
                Next
            Next

            'ナンプレパターンの挿入
            InsertPattern()

        Catch ex As Exception
            MsgBox("ファイルの内容が正しくありません。", _
            vbOKOnly, "ナンプレ２")
        End Try

    End Sub

End Class
