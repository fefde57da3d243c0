''' <summary>
''' Extends the standard text box with per-format input rules for numbers, digit-and-slash strings,
''' Latin letters, alphanumeric codes with optional * and ? wildcards, and full-width text. KeyPress
''' filters single keystrokes. Enter checks the existing text, strips commas from numbers, and saves
''' the result as the undo text. Leave rechecks the whole text, rounds and formats numbers, and
''' tests the bounds. When Leave rejects the text, undoErrText puts back the saved text and
''' blnErrtext is raised, so the Validating handler, which runs after Leave, cancels and focus
''' stays. MaxLength is measured in Shift_JIS bytes throughout.
''' </summary>
Public Class clsMyTextBox : Inherits Windows.Forms.TextBox

#Region "メンバー"

#Region "列挙"
    ''' <summary>
    ''' Kept as an Integer in intFormatType, which the code compares with these members.
    ''' </summary>
    Public Enum enmFormatType
        NoFormat = -1           '制限なし
        FormatDate = 0          '[0-9][/]のみ入力可（日付整形用）
        FormatNum = 1           '[0-9][-][.]のみ入力可（数字(少数点、負)整形用）
        Format0toZ = 2          '[0-9][A-Z][a-z]のみ入力可(バーコード1用 整形用)
        FormatAtoZ_Large = 3    '[A-Z]のみ入力可
        FormatAtoZ_Small = 4    '[a-z]のみ入力可
        FormatAtoZ_Both = 5     '[A-Z][a-z]のみ入力可
        Format0toZ_Serch = 6    '[0-9][A-Z][a-z][*][?]のみ入力可(バーコード1用 検索用)
        ''' <summary>
        ''' Accepts any double-byte Shift_JIS text, not only hiragana; hiragana refers to the IME
        ''' mode this type switches on.
        ''' </summary>
        FormatHiraganaOnly = 7  'すべて全角
    End Enum

    ''' <summary>
    ''' Chooses how Leave rounds FormatNum text: Round leaves rounding to Double.ToString with the
    ''' format, while the other two call RoundDown or RoundUp first.
    ''' </summary>
    Public Enum enmRevalType
        Round = -1              '四捨五入
        RoundDown = 0           '切捨て
        RoundUp = 1             '切上げ
    End Enum
#End Region

#Region "変数"
    ''' <summary>
    ''' Custom numeric format passed to Double.ToString for FormatNum. The position of its last '.'
    ''' sets how many decimals RoundUp and RoundDown keep. An empty value or a leading '!' skips
    ''' formatting.
    ''' </summary>
    Private strFormat As String
    Private intFormatType As Integer
    ''' <summary>
    ''' Holds an enmRevalType value.
    ''' </summary>
    Private intReval As Integer
    Private blnMax As Boolean
    Private dblMaxVal As Double
    Private blnMin As Boolean
    Private dblMinVal As Double
    ''' <summary>
    ''' Text accepted by Enter, which undoErrText restores when Leave rejects the edited text; Enter
    ''' empties it whenever it rejects the text itself.
    ''' </summary>
    Private strUndoText As String
    ''' <summary>
    ''' Raised by Leave on a rejected value and read by the Validating handler; Leave resets it at
    ''' its start.
    ''' </summary>
    Private blnErrtext As Boolean
    Private blnCleartext As Boolean
#End Region

#Region "CTRL+... 設定"
    Private Const chrCtrl_C As Char = Chr(3)        'CTRL+C
    Private Const chrCtrl_X As Char = Chr(24)       'CTRL+X
    Private Const chrCtrl_V As Char = Chr(22)        'CTRL+V
#End Region

    ''' <summary>
    ''' When True, pressing Enter in KeyPress sends a Tab, moving focus to the next control in tab
    ''' order.
    ''' </summary>
    Private blnAllowEnterLeave As Boolean
#End Region

#Region "コンストラクタ"
    Public Sub New()
        MyBase.new()
        Me.intFormatType = enmFormatType.NoFormat
        ' "#0" shows a number with no decimal places and at least one digit.
        strFormat = "#0"
        intReval = enmRevalType.Round
        dblMaxVal = 0
        dblMinVal = 0
        blnMax = False
        blnMin = False
        strUndoText = ""
        blnErrtext = False
        blnCleartext = False
        Me.blnAllowEnterLeave = False
    End Sub
    Public Sub New(ByVal colTrue As System.Drawing.Color, ByVal colFalse As System.Drawing.Color, _
                    ByVal Type As clsMyTextBox.enmFormatType, ByVal form As String, ByVal reval As enmRevalType, _
                    ByVal cleartext As Boolean, ByVal maxvalFlag As Boolean, ByVal maxval As Double, _
                    ByVal minvalFlag As Boolean, ByVal minval As Double)

        MyBase.new()
        ' Assigns the field directly, so the FormatType setter's IME logic does not run. Only
        ' FormatNum gets the IME disabled here; other types get their IME mode when Enter fires.
        Me.intFormatType = Type
        If intFormatType = enmFormatType.FormatNum Then
            Me.ImeMode = Windows.Forms.ImeMode.Disable
        End If
        strFormat = form
        Me.intReval = reval
        blnMax = maxvalFlag
        dblMaxVal = maxval
        blnMin = minvalFlag
        dblMinVal = minval
        strUndoText = ""
        blnErrtext = False
        blnCleartext = cleartext
        Me.blnAllowEnterLeave = False

    End Sub
#End Region

#Region "プロパティ"

#Region "フォーマットタイプ"
    Public Property FormatType() As enmFormatType
        Get
            Return Me.intFormatType
        End Get
        Set(ByVal Value As enmFormatType)
            Me.intFormatType = Value
            ' NoFormat leaves ImeMode as it is, and every other type except FormatHiraganaOnly
            ' disables the IME.
            Select Case Me.intFormatType
                Case enmFormatType.NoFormat
                Case enmFormatType.FormatHiraganaOnly
                    'ふりがなモード
                    Me.ImeMode = Windows.Forms.ImeMode.Hiragana
                Case Else
                    Me.ImeMode = Windows.Forms.ImeMode.Disable
            End Select

        End Set
    End Property
#End Region

#Region "フォーマット"
    Public Property Format() As String
        Get
            Return strFormat
        End Get
        Set(ByVal Value As String)
            strFormat = Value
        End Set
    End Property
#End Region

#Region "丸め込み"
    Public Property Round() As enmRevalType
        Get
            Return Me.intReval
        End Get
        Set(ByVal Value As enmRevalType)
            Me.intReval = Value
        End Set
    End Property
#End Region

#Region "最大値"
    ''' <summary>
    ''' Used by Enter and Leave only while MaxValFlag is True. The test is &gt;=, so the bound
    ''' itself is rejected: with MaxVal 100, 99.99 passes and 100 fails.
    ''' </summary>
    Public Property MaxVal() As Double
        Get
            Return dblMaxVal
        End Get
        Set(ByVal Value As Double)
            dblMaxVal = Value
        End Set
    End Property
#End Region

#Region "最小値"
    ''' <summary>
    ''' Used only while MinValFlag is True. The test is &lt;, so the bound itself is accepted. A
    ''' MinVal of zero or more with the flag set also stops KeyPress from accepting '-'.
    ''' </summary>
    Public Property MinVal() As Double
        Get
            Return dblMinVal
        End Get
        Set(ByVal Value As Double)
            dblMinVal = Value
        End Set
    End Property
#End Region

#Region "最大値を入力したか"
    Public Property MaxValFlag() As Boolean
        Get
            Return blnMax
        End Get
        Set(ByVal Value As Boolean)
            blnMax = Value
        End Set
    End Property
#End Region

#Region "最小値を入力したか"
    Public Property MinValFlag() As Boolean
        Get
            Return blnMin
        End Get
        Set(ByVal Value As Boolean)
            blnMin = Value
        End Set
    End Property
#End Region

#Region "エラー時テキスト削除"
    Public Property EnableFalseClearText() As Boolean
        Get
            Return blnCleartext
        End Get
        Set(ByVal Value As Boolean)
            blnCleartext = Value
        End Set
    End Property
#End Region

#Region "フォーカス移動"
    Public Property AllowEnterLeave() As Boolean
        Get
            Return blnAllowEnterLeave
        End Get
        Set(ByVal Value As Boolean)
            blnAllowEnterLeave = Value
        End Set
    End Property
#End Region

#End Region

#Region "丸め処理"
    '--------------------------------------------------------------------
    '   機能    :指定桁で切り上げる

    '   返り値  :切り上げた値
    '--------------------------------------------------------------------
    Public Shared Function RoundUp(ByVal dblX As Double, ByVal intN As Integer) As Double
        On Error Resume Next
        Dim dblPow As Double

        ' intN is the number of decimals kept plus one. A value of 1 gives dblPow 1 (whole
        ' numbers) and 3 gives 100 (two decimals). A negative intN scales down: -2 gives 0.01, so
        ' 1234 becomes 12.34, is raised to 13 and returns as 1300.
        If intN > 0 Then
            dblPow = 10 ^ (intN - 1)
        ElseIf intN < 0 Then
            dblPow = 10 ^ intN
        Else
            ' An intN of zero returns 0, the function's default value, whatever dblX is.
            Exit Function
        End If

        If dblX > 0 Then
            ' Takes the ceiling at the scaled position, through Decimal so that 0.7 * 10 stays 7.
            ' For example, dblX=2.341 and intN=3 give dblPow=100, -Int(-234.1)=235, and the result
            ' is 2.35. A dblX of zero matches neither branch and returns 0.
            RoundUp = -Int(-CDec(dblX * dblPow)) / dblPow
        ElseIf dblX < 0 Then
            ' For negative input, Int floors toward minus infinity, so the magnitude grows. For
            ' example, -2.341 with intN=3 gives Int(-234.1) = -235, which returns -2.35.
            RoundUp = Int(CDec(dblX * dblPow)) / dblPow
        End If
    End Function

    '--------------------------------------------------------------------
    '   機能    :指定桁で切り捨てる

    '   返り値  :切り捨てた値
    '--------------------------------------------------------------------
    Public Shared Function RoundDown(ByVal dblX As Double, ByVal intN As Integer) As Double
        On Error Resume Next
        Dim dblPow As Double

        ' Uses the same scaling as RoundUp: intN=3 gives dblPow 100, and zero returns 0.
        If intN > 0 Then
            dblPow = 10 ^ (intN - 1)
        ElseIf intN < 0 Then
            dblPow = 10 ^ intN
        Else
            Exit Function
        End If

        If dblX > 0 Then
            ' For positive input, Int drops the fraction: 2.349 with intN=3 gives Int(234.9) =
            ' 234, which returns 2.34.
            RoundDown = Int(dblX * dblPow) / dblPow
        Else
            ' Zero and negative values are negated before Int, so truncation heads toward zero.
            ' For example, -2.349 with intN=3 gives -Int(234.9)/100 = -2.34, and zero stays 0.
            RoundDown = -Int(dblX * -dblPow) / dblPow
        End If
    End Function
#End Region

#Region "イベント"

    '    フォーカス離脱時
    '--------------------------------------------------------------------
    '   機能    :フォーカス離脱時に、フォーマット通りの書式にする

    '   返り値  :None

    '   機能説明    :フォーマット通りに、書式を変更する

    '   備考    :
    '--------------------------------------------------------------------
    Private Sub subLeave(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles Me.Leave
        ' A statement that raises an error is passed over and execution continues with the next
        ' one.
        On Error Resume Next

        Dim i As Integer
        ' Cleared on every Leave, so an earlier rejection no longer cancels Validating once the
        ' text passes.
        blnErrtext = False
        'テキストが入力されていない場合は
        '処理を行わず抜ける
        If Me.Text = "" Then
            ' Empty text passes with no checks, even when MaxValFlag or MinValFlag is set.
            Exit Sub
        End If

        '文字数チェック
        If System.Text.Encoding.GetEncoding("shift-jis").GetBytes(Me.Text).GetLength(0) > Me.MaxLength Then
            ' MaxLength is compared with the Shift_JIS byte count, so full-width characters count
            ' as two. With MaxLength 10, five full-width characters (10 bytes) pass and six (12
            ' bytes) fail.
            undoErrText()
            blnErrtext = True
            Exit Sub
        End If

        'フォーマットの指定がない場合は処理を行わず抜ける
        If Me.intFormatType = enmFormatType.NoFormat Then
            ' NoFormat text gets only the byte-length check above.
            Exit Sub
        End If

        'フォーマットタイプ別チェック
        Select Case Me.intFormatType
            Case enmFormatType.FormatNum
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    ' A byte count equal to the length means every character is single-byte in
                    ' Shift_JIS, so any full-width digit or sign is rejected here.
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                'すべて数値入力がない場合は処理を行わず抜ける
                If Not IsNumeric(Me.Text) Then
                    ' Catches text such as "1.2.3", which the keystroke filter lets through one
                    ' character at a time, as well as pasted text.
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '設定フォーマットが設定されていない場合は書式変換を行わず範囲チェックへ
                If strFormat = "" Then
                    GoTo L2
                End If

                '文字列の長さが１５文字を超えている場合は書式変換を行わず範囲チェックへ
                '(組合せにより、プロパティ値が標準ライブラリ上限を
                'オーバーフローしてしまうため)
                If Me.Text.Length > 15 Then
                    GoTo L2
                End If

                'フォーマットに書式無視指定がある場合は書式変換を行わず範囲チェックへ
                '数値テキストボックス以外に、TEXT属性に対して書式変更を
                'Hiddenで行った場合、"数値のみで、桁数を指定されたフォーマットに
                'あわせる"ことを、指定できるようにする
                '(数値に、桁指定することで、フォーマット化時に数値が丸められて
                'しまう危険を回避する)
                If Mid(strFormat, 1, 1) = "!" Then
                    GoTo L2
                End If


                'フォーマット単純適用(数値限定)
                If intReval = enmRevalType.Round Then

                    'フォーマット通りに変換
                    Me.Text = CType(Me.Text, Double).ToString(strFormat)

                ElseIf intReval = enmRevalType.RoundUp Then

                    ' The decimal count comes from the last '.' in the format. '#,##0.00' has
                    ' length 8 with '.' at 6, so intN = 8 - 6 + 1 = 3 and RoundUp keeps two
                    ' decimals, turning 1.231 into 1.24 before ToString. Without a '.', intN is 1
                    ' and the value is raised to a whole number.
                    If InStrRev(strFormat, ".", , CompareMethod.Text) = 0 Then
                        'フォーマット通りに変換
                        Me.Text = RoundUp(CType(Me.Text, Double), 1).ToString(strFormat)

                    Else
                        'フォーマット通りに変換
                        Me.Text = RoundUp(CType(Me.Text, Double), Len(strFormat) - InStrRev(strFormat, ".", , CompareMethod.Text) + 1).ToString(strFormat)

                    End If

                ElseIf intReval = enmRevalType.RoundDown Then

                    ' Uses the same digit count, so with '#,##0.00' the text 1.239 becomes 1.23
                    ' rather than the 1.24 that ToString alone would give.
                    If InStrRev(strFormat, ".", , CompareMethod.Text) = 0 Then
                        'フォーマット通りに変換
                        Me.Text = RoundDown(CType(Me.Text, Double), 1).ToString(strFormat)
                    Else
                        'フォーマット通りに変換
                        Me.Text = RoundDown(CType(Me.Text, Double), Len(strFormat) - InStrRev(strFormat, ".", , CompareMethod.Text) + 1).ToString(strFormat)
                    End If

                End If
' Bounds are tested after rounding, so rounding can push a value across a bound. With MaxVal 10
' and RoundUp with "#0", 9.2 becomes 10 and is then rejected.
L2:
                '最大値が設定されている場合
                If blnMax And (CType(Me.Text, Double) >= dblMaxVal) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If
                '最小値が設定されている場合
                If blnMin And (CType(Me.Text, Double) < dblMinVal) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If
            ' Each character case follows one pattern. First, a byte-count check rules out
            ' double-byte characters. Then each character's Asc code must fall in the ASCII ranges
            ' 65–90 (A–Z) or 97–122 (a–z), and the first failing character restores the undo text.
            Case enmFormatType.FormatAtoZ_Both
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '大文字A～Z、小文字a～zのみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatAtoZ_Large
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '大文字A～Zのみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z
                    If Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90 Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatAtoZ_Small
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '小文字a～zのみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '小文字a～z
                    If Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122 Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next

            ' Adds digits, codes 48–57, to both letter ranges.
            Case enmFormatType.Format0toZ
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '大文字A～Z、小文字a～z、0～9のみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z、0～9
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) _
                        And (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next
            ' Also lets through 63 ('?') and 42 ('*'), so wildcard search patterns pass.
            Case enmFormatType.Format0toZ_Serch
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                '大文字A～Z、小文字a～z、0～9、*、?のみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z、0～9、*、?
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) _
                            And (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) _
                                And Not Asc(Mid(Me.Text, i, 1)) = 63 _
                                    And Not Asc(Mid(Me.Text, i, 1)) = 42 Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next
            Case enmFormatType.FormatDate
                'バイト数と文字列の長さが一致する場合一致
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If

                ' Allows only digits (48–57) and '/' (47); the count and position of slashes are
                ' not examined.
                For i = 1 To Me.Text.Length

                    If (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) _
                        And Not Asc(Mid(Me.Text, i, 1)) = 47 Then
                        undoErrText()
                        blnErrtext = True
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatHiraganaOnly  'すべて全角
                'バイト数と文字列の長さが一致する場合一致
                'Shift-JISの全角文字は2バイトだから２倍する
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) * 2 Then
                    undoErrText()
                    blnErrtext = True
                    Exit Sub
                End If
        End Select
    End Sub

#Region "数字入力字コントロール"
    '--------------------------------------------------------------------
    '   機能    :入力の制御を行う

    '   返り値  :None

    '   機能説明    :フォーマットタイプに従って、使用できる文字
    '                を制御する

    '   備考    :
    '--------------------------------------------------------------------
    Private Sub subKeyPress(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        On Error Resume Next

        ' The Enter character itself is not marked handled. Every restricted format type below
        ' then refuses it because it lies outside its allowed ranges, while NoFormat lets it
        ' through.
        If blnAllowEnterLeave And e.KeyChar = vbCr Then
            SendKeys.Send("{tab}")
        End If

        '設定文字数に達した場合処理を許可しない
        If System.Text.Encoding.GetEncoding("shift-jis").GetBytes(Me.Text).GetLength(0) >= Me.MaxLength Then
            ' At the byte limit, typing is blocked only when nothing is selected, because a typed
            ' key would replace a selection. Ctrl+V is not in the allowed list, so pasting is
            ' refused at the limit.
            If Me.SelectedText.Length = 0 Then
                'CTRL+X、CTRL+C、BackSpace、Tab以外は入力させない
                If e.KeyChar <> chrCtrl_X And e.KeyChar <> chrCtrl_C And e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Tab Then
                    e.Handled = True

                    Exit Sub
                End If
            End If
        End If

        Select Case Me.intFormatType
            ' Editing and clipboard keys pass untouched, so pasted text is checked only as a whole
            ' by Leave and by the next Enter.
            Case enmFormatType.FormatNum
                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'フォーマットが指定されていない場合
                If strFormat = "" Then
                    '[.]を入れさせない
                    If e.KeyChar = "."c Then
                        ' With no format, Leave does not format the value, so '.' is refused;
                        ' every other key skips the format test and goes straight to L1.
                        e.Handled = True
                        Exit Sub
                    Else
                        GoTo L1
                    End If
                End If

                '少数点が入力されて無い場合
                If InStrRev(strFormat, ".", , CompareMethod.Text) = 0 Then
                    '[.]を入れさせない
                    If e.KeyChar = "."c Then
                        ' A format without '.' always shows whole numbers, so a decimal point is
                        ' refused.
                        e.Handled = True
                        Exit Sub
                    End If
                End If
L1:
                '最小値が0以上の場合
                If blnMin And (dblMinVal >= 0) Then
                    '[-]を入れさせない
                    If e.KeyChar = "-"c Then
                        ' With a non-negative minimum set, a '-' cannot lead to an accepted value,
                        ' so it is refused.
                        e.Handled = True
                        Exit Sub
                    End If
                End If

                'e.KeyCharが数値以外なら
                '入力できないようにする
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                    And Not e.KeyChar = "-"c _
                    And Not e.KeyChar = "."c Then
                    ' '-' and '.' are accepted at any position and any number of times here;
                    ' Leave's IsNumeric check judges the finished text.
                    e.Handled = True
                End If
            ' Allows the same characters that Leave accepts for this type.
            Case enmFormatType.FormatDate
                '[/][0-9]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                '0-9、/の文字を入れさせる
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                    And Not e.KeyChar = "/"c Then
                    e.Handled = True
                End If

            Case enmFormatType.FormatAtoZ_Both
                '[A-Z][a-z]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'A-Z　a-zの文字を入れさせる
                If (e.KeyChar < "A"c Or e.KeyChar > "Z"c) _
                    And (e.KeyChar < "a"c Or e.KeyChar > "z"c) Then
                    e.Handled = True
                End If

            Case enmFormatType.FormatAtoZ_Large
                '[A-Z]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'A-Zの文字を入れさせる
                If e.KeyChar < "A"c Or _
                        e.KeyChar > "Z"c Then
                    e.Handled = True
                End If
            Case enmFormatType.FormatAtoZ_Small
                '[a-z]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'a-zの文字を入れさせる
                If e.KeyChar < "a"c Or _
                        e.KeyChar > "z"c Then
                    e.Handled = True
                End If
            Case enmFormatType.Format0toZ
                '[a-z][A-Z][0-9]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'a-z　A-Z　0-9の文字を入れさせる
                If (e.KeyChar < "A"c Or _
                            e.KeyChar > "Z"c) _
                                And (e.KeyChar < "a"c Or _
                                    e.KeyChar > "z"c) _
                                        And (e.KeyChar < "0"c Or _
                                            e.KeyChar > "9"c) Then
                    e.Handled = True
                End If
            Case enmFormatType.Format0toZ_Serch
                '[a-z][A-Z][0-9][*][?]のみ許可し、それ以外は許可しない

                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                'a-z　A-Z　0-9 * ? の文字を入れさせる
                If (e.KeyChar < "A"c Or _
                            e.KeyChar > "Z"c) _
                                And (e.KeyChar < "a"c Or _
                                    e.KeyChar > "z"c) _
                                        And (e.KeyChar < "0"c Or _
                                            e.KeyChar > "9"c) _
                                                And Not e.KeyChar = "*"c _
                                                    And Not e.KeyChar = "?"c Then
                    e.Handled = True
                End If

            Case enmFormatType.FormatHiraganaOnly  'すべて全角
                'CTRL+C
                If e.KeyChar = chrCtrl_X _
                    Or e.KeyChar = chrCtrl_C _
                    Or e.KeyChar = chrCtrl_V _
                    Or e.KeyChar = ControlChars.Back _
                    Or e.KeyChar = ControlChars.Tab Then
                    Exit Sub
                End If

                '半角字が入力されている場合
                If System.Text.Encoding.GetEncoding("shift-jis").GetBytes(CType(e.KeyChar, String)).GetLength(0) = 1 Then
                    ' A key whose Shift_JIS encoding is one byte is half-width and is refused,
                    ' while double-byte keys pass.
                    e.Handled = True
                End If
            ' NoFormat accepts every key.
            Case enmFormatType.NoFormat
        End Select

    End Sub
#End Region

    '------------------------------------------------------------------
    'フォーカスイベント
    '------------------------------------------------------------------
    Private Sub subEnter(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles Me.Enter
        On Error Resume Next

        Dim i As Integer

        'Undo用文字列設定
        'フォーマットの指定がない場合はスルーする
        Select Case intFormatType
            ' NoFormat saves the text as it is, with no checks and no IME change.
            Case enmFormatType.NoFormat
                strUndoText = Me.Text
                Exit Sub
            ' The IME mode is set on every entry, so it applies even when the type was assigned
            ' through the constructor.
            Case enmFormatType.FormatHiraganaOnly  'すべて全角
                'ふりがなモード
                Me.ImeMode = Windows.Forms.ImeMode.Hiragana
            Case Else
                Me.ImeMode = Windows.Forms.ImeMode.Disable
        End Select

        'テキストが入力されていない場合は
        '処理を行わず抜ける
        If Me.Text = "" Then
            ' An empty undo value means a later rejection in Leave empties the box rather than
            ' restoring anything.
            strUndoText = ""
            Exit Sub
        End If

        'バイト数と文字列の長さが一致する場合許可
        'ただしフリガナモードは除く(DBCS文字は2バイトなので)
        If intFormatType <> enmFormatType.FormatHiraganaOnly Then
            'フリガナモードのときはチェック解除
            If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) Then
                ' Any double-byte character in a single-byte type clears the text. The undo value
                ' is emptied too, so Leave has nothing to restore.
                Me.Text = ""
                strUndoText = ""
                Exit Sub
            End If
        End If

        'フォーマットタイプに応じてチェック
        Select Case intFormatType
            Case enmFormatType.FormatNum
                ' Removes the commas that Leave's format may have added, so the number can be
                ' edited and parsed again; for example, "1,234.50" becomes "1234.50".
                Me.Text = Me.Text.Replace(",", String.Empty)

                'すべて数値入力がない場合は処理を行わず抜ける
                If Not IsNumeric(Me.Text) Then
                    Me.Text = ""
                    strUndoText = ""
                    Exit Sub
                End If
                '最大値が設定されている場合
                If blnMax And (CType(Me.Text, Double) >= dblMaxVal) Then
                    ' Enter applies the same bounds as Leave, but clears the text instead of
                    ' restoring it.
                    Me.Text = ""
                    strUndoText = ""
                    Exit Sub
                End If
                '最小値が設定されている場合
                If blnMin And (CType(Me.Text, Double) < dblMinVal) Then
                    Me.Text = ""
                    strUndoText = ""
                    Exit Sub
                End If
            ' These character checks mirror Leave's, with the byte-count step already done above.
            Case enmFormatType.FormatAtoZ_Both
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatAtoZ_Large
                For i = 1 To Me.Text.Length

                    '大文字A～Z
                    If Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90 Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatAtoZ_Small
                For i = 1 To Me.Text.Length

                    '小文字a～z
                    If Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122 Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next

            Case enmFormatType.Format0toZ
                '大文字A～Z、小文字a～z、0～9のみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z、0～9
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) _
                        And (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next
            Case enmFormatType.Format0toZ_Serch
                '大文字A～Z、小文字a～z、0～9、*、?のみが入っているかチェック
                For i = 1 To Me.Text.Length

                    '大文字A～Z、小文字a～z、0～9、*、?
                    If (Asc(Mid(Me.Text, i, 1)) < 65 Or Asc(Mid(Me.Text, i, 1)) > 90) _
                        And (Asc(Mid(Me.Text, i, 1)) < 97 Or Asc(Mid(Me.Text, i, 1)) > 122) _
                            And (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) _
                                And Not Asc(Mid(Me.Text, i, 1)) = 63 _
                                    And Not Asc(Mid(Me.Text, i, 1)) = 42 Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatDate
                For i = 1 To Me.Text.Length

                    If (Asc(Mid(Me.Text, i, 1)) < 48 Or Asc(Mid(Me.Text, i, 1)) > 57) _
                        And Not Asc(Mid(Me.Text, i, 1)) = 47 Then
                        Me.Text = ""
                        strUndoText = ""
                        Exit Sub
                    End If
                Next

            Case enmFormatType.FormatHiraganaOnly  'すべて全角
                'バイト数と文字列の長さが一致する場合一致
                'Shift-JISの全角文字は2バイトだから２倍する
                If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Me.Text) <> Len(Me.Text) * 2 Then
                    Me.Text = ""
                    strUndoText = ""
                    Exit Sub
                End If
        End Select

        'Undo用文字列を設定
        strUndoText = Me.Text
    End Sub
    ''' <summary>
    ''' Runs after Leave. Cancelling the event keeps focus in the box for as long as Leave's last
    ''' check failed.
    ''' </summary>
    Private Sub subValidating(ByVal sender As Object, _
                            ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        On Error Resume Next
        If blnErrtext = True Then
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "方法"

#Region "エラーテキスト削除"
    ''' <summary>
    ''' Returns True only when the saved text was put back. Saved text longer than MaxLength in
    ''' Shift_JIS bytes is not restored, and the box is emptied instead.
    ''' </summary>
    Private Function undoErrText() As Boolean
        On Error Resume Next
        undoErrText = False

        ' An empty undo value, which Enter sets when it found no text or rejected it, also empties
        ' the box.
        If strUndoText <> "" Then
            If System.Text.Encoding.GetEncoding("shift-jis").GetBytes(strUndoText).GetLength(0) > Me.MaxLength Then
                Me.Text = ""
            Else
                Me.Text = strUndoText
                undoErrText = True
            End If
        Else
            Me.Text = ""
        End If
    End Function
#End Region

#End Region

End Class
