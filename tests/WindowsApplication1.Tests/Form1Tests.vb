' One test a job of the 4917 emulator, through Form1 as a user drives it, then the rules the runs rest on.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New WindowsApplication1.Form1
    ' Titles of the modal boxes the form opened; a timer closes each one, so that no run can hang on it.
    Private ReadOnly boxes As New List(Of String)
    Private WithEvents boxCloser As New Timer With {.Interval = 100, .Enabled = True}

    Public Sub New()
        form.Show()
    End Sub

    Private Sub CloseBoxes() Handles boxCloser.Tick
        For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f IsNot form).ToList()
            boxes.Add(box.Text) : box.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        boxCloser.Dispose() : form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Types the memory string, presses "Запуск" and returns the printer text with its line breaks shown as "|".
    Private Function Run(memory As String, Optional trace As Boolean = False) As String
        Find(Of TextBox)("memBox").Text = memory
        Find(Of CheckBox)("traceState").Checked = trace
        Find(Of Button)("runButton").PerformClick()
        Return Find(Of TextBox)("printer").Text.Replace(vbCrLf, "|")
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindowAndStaysUp()
        ' The exe in the test folder, beside its .config: xunit runs a shadow copy of it that has none.
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe")
        Using app = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardError = True})
            If app.WaitForExit(5000) Then Assert.Fail(app.StandardError.ReadToEnd())
            app.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub RunPrintsOutputMemoryAndRegisters()
        Assert.Equal("A 5 |Память: 8A85 0000 0000 0000|R0=0  R1=0  IP=5", Run("8A 85 0"))
    End Sub

    <Fact>
    Public Sub TracePrintsEachStepBeforeItsEffect()
        Assert.Equal("0:8A A 2:0 |Память: 8A00 0000 0000 0000|R0=0  R1=0  IP=3", Run("8A 0", trace:=True))
    End Sub

    <Fact>
    Public Sub LoopProtectionStopsAfter130StepsAndColoursItsBox()
        Assert.Equal(String.Concat(Enumerable.Repeat("0:D0 ", 130)) & "|Аварийный останов по защите!||Память: D000 0000 0000 0000|R0=0  R1=0  IP=0",
                     Run("D0", trace:=True))
        Dim lockProtect = Find(Of CheckBox)("lockProtect")
        lockProtect.Checked = False
        Assert.Equal(Drawing.Color.Red, lockProtect.ForeColor)
        lockProtect.Checked = True
        Assert.Equal(Drawing.Color.Black, lockProtect.ForeColor)
    End Sub

    <Fact>
    Public Sub InvalidMemoryStringShowsTheErrorBoxAndRunsNothing()
        Assert.Equal("", Run("8G"))
        Assert.Equal("", Run("00000000000000000"))
        Assert.Equal({"Ошибка!", "Ошибка!"}, boxes)
        Assert.Contains("Память: 0000 0000 0000 0000", Run("0000 0000 0000 0000"))
        Assert.Equal(2, boxes.Count)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheMemoryField()
        Find(Of TextBox)("memBox").Text = "8A 85 0"
        Find(Of Button)("clearButton").PerformClick()
        Assert.Equal("", Find(Of TextBox)("memBox").Text)
    End Sub

    <Theory>
    <InlineData("96A6109", "|Память: 96A6 1090 0000 0000|R0=2  R1=9  IP=6")> ' ADD: 9+9 wraps to 2
    <InlineData("97A820035", "|Память: 97A8 2003 5000 0000|R0=E  R1=5  IP=6")> ' SUB: 3-5 wraps to E
    <InlineData("9430F", "|Память: 9430 F000 0000 0000|R0=0  R1=0  IP=4")> ' INC: F+1 wraps to 0
    <InlineData("60", "|Память: 6000 0000 0000 0000|R0=0  R1=F  IP=2")> ' DEC: 0-1 wraps to F
    <InlineData("3BF0", "|Память: 3BF0 0000 0000 0001|R0=1  R1=0  IP=4")> ' MOV (F),R0
    <InlineData("4CF0", "|Память: 4CF0 0000 0000 0001|R0=0  R1=1  IP=4")> ' MOV (F),R1
    <InlineData("DF00000000000008", "D |Память: DF00 0000 0000 0008|R0=0  R1=0  IP=4")> ' PRINT in cell F takes cell 0
    <InlineData("E481820", "2 |Память: E481 8200 0000 0000|R0=0  R1=0  IP=7")> ' JMPZ taken
    <InlineData("3E581820", "1 2 |Память: 3E58 1820 0000 0000|R0=1  R1=0  IP=8")> ' JMPZ not taken
    <InlineData("F481820", "1 2 |Память: F481 8200 0000 0000|R0=0  R1=0  IP=7")> ' JMPNZ not taken
    <InlineData("3F581820", "2 |Память: 3F58 1820 0000 0000|R0=1  R1=0  IP=8")> ' JMPNZ taken
    <InlineData("70", "! |Память: 7000 0000 0000 0000|R0=0  R1=0  IP=2")> ' BELL
    Public Sub InstructionsFollowTheirRules(memory As String, expected As String)
        Assert.Equal(expected, Run(memory))
    End Sub
End Class
