' FIVEDIGITS cuts the shared value SJ to about five significant digits, using its text in MJ.
' buttonC_Click zeroes one row's five inputs and marks that row's combo text with "*0".
Option Strict Off
Option Explicit On
Partial Public Class INMAT
	Inherits System.Windows.Forms.Form

    Private Sub FIVEDIGITS()
        MJ = SJ
        Dim a As Object
        ' Exponent notation is re-rendered so the digit slicing below works on plain digits.
        If InStr(MJ, "E") > 0 Then MJ = CStr(CDbl(SJ))
        If InStr(MJ, "E") > 0 Then MJ = CStr(CLng(SJ))
        If InStr(MJ, "E") > 0 Then MsgBox("ﾁｪｯｸ" & MJ)
        a = Len(MJ)
        L = InStr(MJ, ".")
        If L = 0 Then L = a + 1
        ' For example, SJ=123456 gives L=7, so this keeps "1234" times 10^2, which is 123400.
        If SJ >= 10000 Then SJ = CSng(MJ.Substring(0, 4)) * (10 ^ (L - 5))
        If L = 5 Then SJ = CSng(MJ.Substring(0, 4))
        If SJ < 10000 And a > 5 Then SJ = CSng(MJ.Substring(0, 5))
        If L > 0 And L <= 3 Then SJ = Int(SJ * 100) / 100
    End Sub

	Private Sub buttonC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' The first digit of the sender's TabIndex picks the row.
        NN = _
            CInt(CStr(eventSender.TabIndex).Substring(0, 1))

        datain(NN, 2).Text = CStr(0)
        datain(NN, 3).Text = CStr(0)
        datain(NN, 4).Text = CStr(0)
        datain(NN, 5).Text = CStr(0)
        datain(NN, 6).Text = CStr(0)

        MJ = comboin(NN).Text
        Dim a As Object

        If MJ = "-" Or MJ = "仮想材" Then
            Exit Sub
        End If
        a = Len(MJ)

        MJ = MJ.Substring(CInt(a - 2), 2)

        ' Checking the last two characters first means repeated clicks add "*0" only once.
        If MJ <> "*0" Then comboin(NN).Text = comboin(NN).Text & "*0"

    End Sub

End Class
