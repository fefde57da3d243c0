Imports System.Reflection

''' <summary>
''' The numeric box of the screens (clsMyTextBox) as it checks and formats on Leave, and the
''' program's error message (cls_Hj_MsgOutPut).
''' </summary>
Public Class ControlTests

    <Fact>
    Public Sub NumericBoxKeepsItsRangeUnformatted()
        ' No format, and text too long to format: the range still holds.
        Assert.Equal({"", "", "50"}, {LeftBox("", "150"), LeftBox("", "-150"), LeftBox("", "50")})
        Assert.Equal("", LeftBox("#0", "0000000000000150"))
    End Sub

    <Fact>
    Public Sub NumericBoxRoundsUpAtTheFormat()
        Dim roundUp As clsMyTextBox.enmRevalType = clsMyTextBox.enmRevalType.RoundUp
        Assert.Equal({"2.1", "-2.1", "0.7", "3.0"}, {LeftBox("0.0", "2.01", roundUp), LeftBox("0.0", "-2.01", roundUp), LeftBox("0.0", "0.7", roundUp), LeftBox("0.0", "3", roundUp)})
    End Sub

    <Fact>
    Public Sub ErrorMessageOfAnExceptionNotThrown()
        TestProgram.Start()
        Using boxes As New MessageBoxAnswerer()
            Call New cls_Hj_MsgOutPut().gl_DispMsgbox("M03001", New Exception("x"), "x")
            Assert.StartsWith("処理中に予期しないエラーが発生しました。", boxes.Shown.Single())
        End Using
    End Sub

    ''' <summary>A numeric box of the range -100 to 100 (100 excluded) with this text, after Leave.</summary>
    Private Function LeftBox(ByVal format As String, ByVal text As String, Optional ByVal round As clsMyTextBox.enmRevalType = clsMyTextBox.enmRevalType.Round) As String
        Using box As New clsMyTextBox With {.FormatType = clsMyTextBox.enmFormatType.FormatNum, .Format = format, .Round = round,
                                            .MaxLength = 20, .MaxValFlag = True, .MaxVal = 100, .MinValFlag = True, .MinVal = -100}
            box.Text = text
            GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
            Return box.Text
        End Using
    End Function

End Class
