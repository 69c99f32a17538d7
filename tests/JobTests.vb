Imports System.Reflection
Imports ナンプレ２

' One test a job of the program, then the rules they rest on. The game is started behind the
' password check, as main would after it: a frmNumPla1 created directly. Jobs 2 (Cancel on the
' password dialog) and 9 (Exit) end the process with End, so they have no in-process test.
Public Class JobTests
    Private Const Wrong = "答えが間違っています。"
    Private Const BadFile = "ファイルの内容が正しくありません。"
    ' Pattern 0's only solution, as a saved game.
    Private Const Rows = "1,5,3,4,6,2,7" & vbTab & "6,2,1,7,3,4,5" & vbTab & "4,6,7,5,1,3,2" & vbTab & "3,7,4,2,5,6,1" & vbTab & "2,3,5,6,7,1,4" & vbTab & "5,1,2,3,4,7,6" & vbTab & "7,4,6,1,2,5,3" & vbTab
    Private Const Solved = "0" & vbTab & Rows

    ' Runs action while a timer answers each modal dialog it opens: a message box is noted and
    ' closed (after onMessage has run); a file dialog gets fileName, or is cancelled without one.
    ' Mono's message box keeps its text in the field msgbox_text.
    Private Function Run(action As Action, Optional fileName As String = Nothing, Optional onMessage As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim answered As Form = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                Dim dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso o IsNot answered)
                If dlg Is Nothing Then Return
                answered = dlg
                Dim text = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then
                    messages.Add(CStr(text.GetValue(dlg)))
                    onMessage?.Invoke()
                    dlg.Close()
                ElseIf fileName Is Nothing Then
                    dlg.Close()
                Else
                    dlg.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                    CType(dlg.AcceptButton, Button).PerformClick()
                End If
            End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return messages
    End Function

    Private Function Game() As frmNumPla1
        Dim f As New frmNumPla1()
        f.Show()
        f.Activate()
        Application.DoEvents()
        Return f
    End Function

    Private Function Field(Of T)(f As frmNumPla1, name As String) As T
        Return CType(GetType(frmNumPla1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), T)
    End Function

    Private Function Cells(f As frmNumPla1) As TextBox()
        Return Field(Of TextBox())(f, "txt")
    End Function

    ' A click on cell index (row * 7 + column), through the cell's own Click event.
    Private Sub Click(f As frmNumPla1, index As Integer, Optional times As Integer = 1)
        For n = 1 To times
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Cells(f)(index), {EventArgs.Empty})
        Next
    End Sub

    ' The pattern whose hints the board and Pattern hold, or -1 when they match none.
    Private Function ShownPattern(f As frmNumPla1) As Integer
        Dim across = Field(Of Label())(f, "Ylbl"), down = Field(Of Label())(f, "Tlbl")
        For p = 0 To 4
            Dim shown = True
            For k = 0 To 41
                Dim h = HorizontalPatterns(p, k), v = VerticalPatterns(p, k)
                shown = shown AndAlso HorizontalGrid(k Mod 6, k \ 6) = h AndAlso Tate(k Mod 7, k \ 7) = v _
                    AndAlso across(k).Text = If(h = 0, "", h.ToString()) AndAlso down(k).Text = If(v = 0, "", v.ToString())
            Next
            If shown Then Return p
        Next
        Return -1
    End Function

    Private Sub AssertCleared(f As frmNumPla1)
        Assert.All(Cells(f), Sub(c) Assert.Equal("", c.Text))
        Assert.All(Num.Cast(Of Integer)(), Sub(n) Assert.Equal(0, n))
    End Sub

    Private Function Open(f As frmNumPla1, text As String) As List(Of String)
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, text)
        Return Run(AddressOf f.保存したゲームを開くOToolStripMenuItem.PerformClick, path)
    End Function

    <Fact>
    Public Sub PasswordCheckRefusesWrongAndEmptyPasswords()
        Dim f As New frmPwd()
        f.Show()
        For Each entry In {"wrong", ""}
            PwdIn = False
            f.txtPwd.Text = entry
            Dim messages = Run(AddressOf f.Button1.PerformClick)
            Assert.StartsWith("パスワードが違います。", Assert.Single(messages))
            Assert.False(PwdIn)
            Assert.True(f.Visible)
        Next
        f.Dispose()
    End Sub

    <Fact>
    Public Sub NewGameShowsAPatternsHintsAndClearsTheCells()
        Dim f = Game()
        Click(f, 0)
        f.新規ゲームNToolStripMenuItem1.PerformClick()
        Assert.InRange(ShownPattern(f), 0, 4)
        AssertCleared(f)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ClickRaisesACellAndShiftClickLowersItToBlank()
        Dim f = Game()
        Click(f, 23, 2)
        Assert.Equal(2, Num(2, 3))
        Assert.Equal("2", Cells(f)(23).Text)
        ' Shift is held on the X display, as a player would, so ShiftKeyDown reads it.
        Process.Start("xdotool", "keydown shift").WaitForExit()
        Try
            For n = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            Click(f, 23, 3)
        Finally
            Process.Start("xdotool", "keyup shift").WaitForExit()
        End Try
        Assert.Equal(0, Num(2, 3))
        Assert.Equal("", Cells(f)(23).Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RestartClearsTheEntriesAndKeepsThePattern()
        Dim f = Game()
        Dim p = ShownPattern(f)
        Click(f, 10)
        f.げーむのやり直しRToolStripMenuItem.PerformClick()
        Assert.Equal(p, ShownPattern(f))
        AssertCleared(f)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SaveWritesThePatternAndTheEntriesAndCancelWritesNothing()
        Dim f = Game()
        Click(f, 0)
        Click(f, 48, 3)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".np2")
        Assert.Empty(Run(AddressOf f.ゲームの保存SToolStripMenuItem.PerformClick, path))
        Dim blank = "0,0,0,0,0,0,0" & vbTab
        Assert.Equal(ShownPattern(f) & vbTab & "1,0,0,0,0,0,0" & vbTab & String.Concat(Enumerable.Repeat(blank, 5)) & "0,0,0,0,0,0,3" & vbTab, IO.File.ReadAllText(path))
        Click(f, 1)
        Assert.Empty(Run(AddressOf f.ゲームの保存SToolStripMenuItem.PerformClick))
        Assert.StartsWith(ShownPattern(f) & vbTab & "1,0,", IO.File.ReadAllText(path))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub OpenRestoresTheHintsAndTheEntries()
        Dim f = Game()
        Assert.Empty(Open(f, Solved.Replace(vbTab & "1,5", vbTab & "0,5")))
        Assert.Equal(0, ShownPattern(f))
        Assert.Equal({"", "5", "3"}, Cells(f).Take(3).Select(Function(c) c.Text))
        Assert.Equal(0, Num(0, 0))
        Assert.Equal(3, Num(6, 6))
        Assert.Equal("3", Cells(f)(48).Text)
        f.Dispose()
    End Sub

    ' A refused file leaves the game as it was, so a restart still works on it.
    <Theory>
    <InlineData("")>
    <InlineData("0" & vbTab & "1,2,3")>
    <InlineData("5" & vbTab & Rows)>
    Public Sub OpenRefusesAnEmptyOrMalformedFileAndKeepsTheGame(text As String)
        Dim f = Game()
        Dim p = ShownPattern(f)
        Click(f, 0, 2)
        Assert.Equal({BadFile}, Open(f, text))
        Assert.Equal(2, Num(0, 0))
        Assert.Equal("2", Cells(f)(0).Text)
        f.げーむのやり直しRToolStripMenuItem.PerformClick()
        Assert.Equal(p, ShownPattern(f))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DoneRefusesAWrongGridAndCelebratesARightOne()
        Dim f = Game()
        Assert.Equal({Wrong}, Run(AddressOf f.btnDone.PerformClick))
        Open(f, Solved)
        Dim pictures = {f.Pic1, f.Pic2, f.Pic3, f.Pic4, f.Pic5}
        Dim shown As Boolean = False
        Dim messages = Run(AddressOf f.btnDone.PerformClick, onMessage:=
            Sub()
                Dim w = f.Pic1.Width
                shown = Cells(f).All(Function(c) Not c.Visible) AndAlso pictures.All(Function(p) p.Visible AndAlso p.Top = 50) _
                    AndAlso pictures.Select(Function(p) p.Left).SequenceEqual(Enumerable.Range(0, 5).Select(Function(i) (f.Width - w * 5) \ 2 + w * i))
            End Sub)
        Assert.StartsWith("ナンプレ完全制覇おめでとうございます。", Assert.Single(messages))
        Assert.True(shown)
        Assert.All(Cells(f), Sub(c) Assert.True(c.Visible))
        Assert.All(pictures, Sub(p) Assert.False(p.Visible))
        f.Dispose()
    End Sub

    ' Pattern 1 grids, each failing one check of the answer alone: a value outside 1..7 (0 and 8
    ' for 1 and 7, every sum still 28), a repeat in a row, a repeat in a column, a hint across, a
    ' hint down; | stands for a tab. An empty board fails the row sums (above).
    <Theory>
    <InlineData("1|4,3,5,0,6,8,2|8,6,4,2,0,5,3|2,5,8,6,4,3,0|3,8,2,4,5,0,6|6,0,3,5,8,2,4|5,4,0,3,2,6,8|0,2,6,8,3,4,5|")>
    <InlineData("1|1,5,4,2,6,7,3|5,3,5,7,1,5,2|7,6,6,1,4,3,1|3,2,7,4,5,1,6|6,1,3,5,7,2,4|2,4,1,6,2,6,7|4,7,2,3,3,4,5|")>
    <InlineData("1|4,2,5,1,6,7,3|3,7,4,6,1,5,2|6,5,7,2,4,3,1|3,7,2,4,5,1,6|6,1,3,5,7,2,4|5,4,1,3,2,6,7|1,2,6,7,3,4,5|")>
    <InlineData("1|1,2,3,4,5,7,6|7,3,4,6,1,5,2|5,6,7,2,4,1,3|6,1,2,5,7,3,4|3,4,5,7,6,2,1|4,5,1,3,2,6,7|2,7,6,1,3,4,5|")>
    <InlineData("1|1,3,2,4,6,7,5|2,6,4,3,1,5,7|6,7,5,1,3,4,2|3,2,7,6,5,1,4|4,1,3,5,7,2,6|5,4,1,7,2,6,3|7,5,6,2,4,3,1|")>
    Public Sub DoneRefusesAGridThatBreaksOneRule(grid As String)
        Dim f = Game()
        Assert.Empty(Open(f, grid.Replace("|", vbTab)))
        Assert.Equal({Wrong}, Run(AddressOf f.btnDone.PerformClick))
        f.Dispose()
    End Sub
End Class
