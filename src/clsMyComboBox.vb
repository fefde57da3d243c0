''' <summary>
''' ComboBox where Enter moves focus on like Tab when AllowEnterLeave is True.
''' </summary>
Public Class clsMyComboBox
    Inherits ComboBox

    Private blnAllowEnterLeave As Boolean
    Private blnClearing As Boolean

    '**********************************************************************************
    '   エンターキータブ変換　　
    '**********************************************************************************
    Public Property AllowEnterLeave() As Boolean
        Get
            Return Me.blnAllowEnterLeave
        End Get
        Set(ByVal value As Boolean)
            Me.blnAllowEnterLeave = value
        End Set
    End Property


    Public Sub New()
        MyBase.New
        Me.blnAllowEnterLeave = False
    End Sub

    Public Overrides Property SelectedIndex() As Integer
        Get
            Return MyBase.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Under Mono, clearing a bound list moves its binding position to item 0, which then
            ' selects item 0 again; that selection is ignored while clearing.
            If Me.blnClearing Then Exit Property
            Me.blnClearing = (value = -1)
            MyBase.SelectedIndex = value
            Me.blnClearing = False
        End Set
    End Property

    Private Sub subKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Tab is sent as a keystroke, so it goes to whichever control has focus when it is
        ' processed.
        If Me.blnAllowEnterLeave And e.KeyChar = vbCr Then
            System.Windows.Forms.SendKeys.Send("{tab}")
        End If
    End Sub

End Class
