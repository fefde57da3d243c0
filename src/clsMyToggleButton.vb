''' <summary>
''' Shows a radio button as a push button whose colours follow its checked state: on each
''' CheckedChanged the checked pair or the normal pair of fore and back colours is applied. The
''' normal pair is taken from the base colours at creation, and the checked pair stays Color.Empty
''' until set. The setters do not repaint, so a new colour appears only at the next change of
''' Checked.
''' </summary>
Public Class clsMyToggleButton
  Inherits RadioButton

  Private _checkedforecolor As System.Drawing.Color
  Private _checkedbackcolor As System.Drawing.Color
  Private _normalforecolor As System.Drawing.Color
  Private _normalbackcolor As System.Drawing.Color

  Public Property NormalForeColor() As System.Drawing.Color
    Get
      Return _normalforecolor
    End Get
    Set(ByVal value As System.Drawing.Color)
      _normalforecolor = value
    End Set
  End Property

  Public Property NormalBackColor() As System.Drawing.Color
    Get
      Return _normalbackcolor
    End Get
    Set(ByVal value As System.Drawing.Color)
           _normalbackcolor = value
    End Set
     End Property

        '* 機能　：<ラジオボタンチェック時の文字色を取得・設定する。>
        Public Property CheckedForeColor() As System.Drawing.Color
            Get
                Return _checkedforecolor
            End Get
            Set(ByVal value As System.Drawing.Color)
                _checkedforecolor = value
            End Set
        End Property

        Public Property CheckedBackColor() As System.Drawing.Color
            Get
                Return _checkedbackcolor
            End Get
            Set(ByVal value As System.Drawing.Color)
                _checkedbackcolor = value
            End Set
        End Property

        '**********************************************************************************
        '* 機能　：<新規インスタンスを生成する。>
        '**********************************************************************************
        Public Sub New()
            MyBase.New()
            Appearance = System.Windows.Forms.Appearance.Button
            ' AutoCheck lets a click check this button and uncheck the other radio buttons in the
            ' same container, raising CheckedChanged on each.
            AutoCheck = True
            _normalforecolor = MyBase.ForeColor
            _normalbackcolor = MyBase.BackColor
        End Sub

        '**********************************************************************************
        '* 機能　：<ラジオボタンのチェックを継承利用する。>
        '**********************************************************************************
        Private Sub subCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.CheckedChanged

            If Checked = True Then
                MyBase.ForeColor = _checkedforecolor
                MyBase.BackColor = _checkedbackcolor
            Else
                MyBase.ForeColor = _normalforecolor
                MyBase.BackColor = _normalbackcolor
            End If

            ' Visual-style drawing is turned off while checked so that the checked back colour
            ' shows, and turned back on when unchecked.
            If Checked = True Then
                MyBase.UseVisualStyleBackColor = False
            Else
                MyBase.UseVisualStyleBackColor = True
            End If

        End Sub

    End Class
