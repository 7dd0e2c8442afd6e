''' <summary>
''' Emulates a tiny 4-bit computer whose sixteen memory cells M and registers R0, R1 and IP each
''' hold 0 to 15. The run button strips spaces from memBox, parses up to sixteen hex digits into M
''' and zeroes the rest, then runCPU fetches and executes instructions until opcode 0 halts it or,
''' with lockProtect checked, a 130-step limit ends it. All output, the optional trace and the final
''' memory and register dump are appended to the printer text box through outt and CRLF. inc and dec
''' keep registers and addresses wrapping within 0 to 15.
''' </summary>
Public Class Form1
Public R0, R1, IP, IS0, IS1 As Integer
Public M(15) As Integer
Public mc(15) As Char
Public memset As String
Public Last As Integer


'Algorytm CPU

  Public Sub runCPU()
      R0 = 0 : R1 = 0 : IP = 0 : IS0 = 0 : IS1 = 0 : Last = 0
      ' jumpIP is the address being fetched from, while IP stays at the start of the current
      ' instruction so the trace shows where it began.
      Dim jumpIP As Integer
      jumpIP = IP
      Dim stepwork As Integer : stepwork = 0
  While Last = 0

      stepwork = stepwork + 1
      ' Setting Last does not stop this step: the 130th instruction still executes before the loop
      ' ends.
      If lockProtect.Checked And (stepwork = 130) Then Last = 1

      IS0 = M(jumpIP)
      jumpIP = inc(jumpIP)
      ' Opcodes 8 to 15 take one operand nibble; the fetch address wraps, so an instruction in
      ' cell F reads its operand from cell 0.
      If (IS0 > 7) Then
          IS1 = M(jumpIP)
          jumpIP = inc(jumpIP)
      End If

      If traceState.Checked Then
          outt(dec2hex(IP) & ":" & dec2hex(IS0))
          If (IS0 > 7) Then outt(dec2hex(IS1))
          outt(" ")
      End If

      If (IS0 = 0) Then Last = 1
      ' Both statements belong to the If; the sum is reduced mod 16, e.g. 9+9=18 becomes 2.
      If (IS0 = 1) Then R0 = R0 + R1 : If (R0 > 15) Then R0 = R0 - 16
      ' Subtraction wraps upward, e.g. 3-5=-2 becomes E.
      If (IS0 = 2) Then R0 = R0 - R1 : If (R0 < 0) Then R0 = R0 + 16
      If (IS0 = 3) Then R0 = inc(R0)
      If (IS0 = 4) Then R1 = inc(R1)
      If (IS0 = 5) Then R0 = dec(R0)
      If (IS0 = 6) Then R1 = dec(R1)
      If (IS0 = 7) Then Beep() : outt("! ")
      If (IS0 = 8) Then outt(dec2hex(IS1) & " ")
      If (IS0 = 9) Then R0 = M(IS1)
      If (IS0 = 10) Then R1 = M(IS1)
      If (IS0 = 11) Then M(IS1) = R0
      If (IS0 = 12) Then M(IS1) = R1
      ' Jumps write jumpIP after the operand fetch, overriding the advanced address.
      If (IS0 = 13) Then jumpIP = IS1
      If (IS0 = 14) Then
        If (R0 = 0) Then jumpIP = IS1
      End If
      If (IS0 = 15) Then
        If (R0 <> 0) Then jumpIP = IS1
      End If
      IP = jumpIP

  End While
      ' Reports an emergency stop only when the loop ended on the step limit rather than on a
      ' halt.
      If (stepwork = 130) And (IS0 <> 0) Then
          CRLF()
          outt("Аварийный останов по защите!")
          CRLF()
      End If
  End Sub

Public Function dec(ByVal x As Integer)
Dim res
res = x - 1
If (res < 0) Then res = res + 16
dec = res
End Function

Public Function inc(ByVal x As Integer)
Dim res
res = x + 1
If (res > 15) Then res = res - 16
inc = res
End Function

Public Function dec2hex(ByVal xx As Integer) As Char
  Select Case xx
      Case 1 : dec2hex = "1"
      Case 2 : dec2hex = "2"
      Case 3 : dec2hex = "3"
      Case 4 : dec2hex = "4"
      Case 5 : dec2hex = "5"
      Case 6 : dec2hex = "6"
      Case 7 : dec2hex = "7"
      Case 8 : dec2hex = "8"
      Case 9 : dec2hex = "9"
      Case 10 : dec2hex = "A"
      Case 11 : dec2hex = "B"
      Case 12 : dec2hex = "C"
      Case 13 : dec2hex = "D"
      Case 14 : dec2hex = "E"
      Case 15 : dec2hex = "F"
      Case 0 : dec2hex = "0"
      ' Any value outside 0 to 15 prints as Z.
      Case Else : dec2hex = "Z"
  End Select
End Function

Public Sub CRLF()
printer.Text = printer.Text & vbCrLf
End Sub

Public Sub outt(ByVal x As String)
printer.Text = printer.Text & x
End Sub

Public Function hex2dec(ByVal xx As Char) As Integer
Select Case xx
      Case "0" : hex2dec = 0
      Case "1" : hex2dec = 1
      Case "2" : hex2dec = 2
      Case "3" : hex2dec = 3
      Case "4" : hex2dec = 4
      Case "5" : hex2dec = 5
      Case "6" : hex2dec = 6
      Case "7" : hex2dec = 7
      Case "8" : hex2dec = 8
      Case "9" : hex2dec = 9
      Case "A" : hex2dec = 10
      Case "B" : hex2dec = 11
      Case "C" : hex2dec = 12
      Case "D" : hex2dec = 13
      Case "E" : hex2dec = 14
      Case "F" : hex2dec = 15
      ' Lowercase letters and any other character map to -1, which the caller treats as invalid.
      Case Else : hex2dec = -1
  End Select
End Function

Private Sub runButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles runButton.Click
    Dim preerror As Integer
    preerror = 0 : printer.Text = ""

    'Отвалидировать memBox
    memset = Replace(memBox.Text, " ", "")
    ' The length check is made after spaces are removed, so spacing in memBox does not count.
    If Len(memset) > 16 Then
        MsgBox("Такая строка инициализации памяти недопустима!", MsgBoxStyle.Critical, "Ошибка!")
        preerror = 1
    Else
        ' Cells beyond the given digits are zeroed, so a short program runs into halt opcodes.
        For iii = 0 To 15 : M(iii) = 0 : Next
        For iii = 1 To Len(memset)
            M(iii - 1) = hex2dec(GetChar(memset, iii))
            If M(iii - 1) = -1 Then preerror = 1
        Next
        If preerror = 1 Then
            MsgBox("Такая строка инициализации памяти недопустима!", MsgBoxStyle.Critical, "Ошибка!")
        Else
            ' runCPU runs on the UI thread; the button stays disabled until it returns.
            runButton.Enabled = 0
            runCPU()
            runButton.Enabled = 1
            CRLF() : outt("Память: ")
            For iii = 0 To 15
                outt(dec2hex(M(iii)))
                If (iii = 3) Or (iii = 7) Or (iii = 11) Then outt(" ")
            Next
            CRLF() : outt("R0=" & dec2hex(R0) & "  R1=" & dec2hex(R1) & "  IP=" & dec2hex(IP))
        End If
    End If
End Sub

Private Sub clearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearButton.Click
    memBox.Text = ""
End Sub

Private Sub lockProtect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lockProtect.CheckedChanged
    If (lockProtect.Checked = True) Then
        lockProtect.ForeColor = Color.Black
    Else
        lockProtect.ForeColor = Color.Red
    End If
End Sub
End Class
