''' <summary>
''' Extends the grid with four properties that decide what Enter, the arrow keys and Page Up/Down
''' do. Each key can be left to the base grid or ignored, and Enter can also act as Tab; all four
''' settings start at None. ProcessDialogKey and ProcessDataGridViewKey first let an open combo box
''' dropdown in the editing cell keep Enter and Escape. They then apply the chosen setting and route
''' Tab moves through the class's own ProcessTabKey. That method puts the current cell back on the
''' next row when a Tab leaves none.
''' </summary>
Public Class clsMyDataGridView
  Inherits DataGridView

       Public Property EnterType() As enmEnterType
        Get
            Return m_intEnterType
        End Get
        Set(ByVal value As enmEnterType)
            m_intEnterType = value
        End Set
    End Property

    ''' <summary>
    ''' None leaves the key to the base grid; Invalidity returns False without calling the base, so
    ''' the grid does not act on the key; Tab is used for Enter only.
    ''' </summary>
    Public Enum enmEnterType
        None = -1
        Invalidity = 0
        Tab = 1
    End Enum

    Public Property KeyUpDown() As enmKeyUpDown
        Get
            Return m_intKeyUpDown
        End Get
        Set(ByVal value As enmKeyUpDown)
            m_intKeyUpDown = value
        End Set
    End Property

    Public Enum enmKeyUpDown
        None = -1
        Invalidity = 0
    End Enum

    Public Property KeyRightLeft() As enmKeyRightLeft
        Get
            Return m_intKeyRightLeft
        End Get
        Set(ByVal value As enmKeyRightLeft)
            m_intKeyRightLeft = value
        End Set
    End Property

    Public Enum enmKeyRightLeft
        None = -1
        Invalidity = 0
    End Enum


     Public Property KeyPageUpDown() As enmKeyPageUpDown
                    Get
                              Return m_intKeyPageUpDown
                    End Get
                    Set(ByVal value As enmKeyPageUpDown)
                                m_intKeyPageUpDown = value
                    End Set
     End Property

   Public Enum enmKeyPageUpDown
        None = -1
        Invalidity = 0
    End Enum

        '**********************************************************************************
        '* 機能　：キー移動制御
        '**********************************************************************************

        Private m_intEnterType As Integer
        ''' <summary>
        ''' Settings are stored as Integer and matched against the enum members, so any value not
        ''' handled in the Select cases acts like None.
        ''' </summary>
        Private m_intKeyUpDown As Integer
        Private m_intKeyRightLeft As Integer
        Private m_intKeyPageUpDown As Integer

        Public Sub New()
            m_intEnterType = enmEnterType.None
            m_intKeyUpDown = enmKeyUpDown.None
            m_intKeyRightLeft = enmKeyRightLeft.None
            m_intKeyPageUpDown = enmKeyPageUpDown.None
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            If IsKeyOfOpenList(keyData) Then Return False
            ' Masking with KeyCode drops Shift, Ctrl and Alt, so modified Enter presses match as
            ' well.
            If (keyData And System.Windows.Forms.Keys.KeyCode) = System.Windows.Forms.Keys.Enter Then
                Select Case m_intEnterType
                    Case enmEnterType.Invalidity
                        Return False
                    Case enmEnterType.Tab
                        Return ProcessTabKey(keyData)
                End Select
            End If

            Return MyBase.ProcessDialogKey(keyData)
        End Function


        Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
            If IsKeyOfOpenList(e.KeyData) Then Return False
            ' KeyCode ignores modifiers, while KeyData keeps them for ProcessTabKey. Tab always
            ' takes this class's ProcessTabKey, whatever the settings. Cases set to None fall out
            ' of the Select to the base call.
            Select Case e.KeyCode
                Case Keys.Enter
                    Select Case m_intEnterType
                        Case enmEnterType.Invalidity
                            Return False
                        Case enmEnterType.Tab
                            ' The key data is passed whole, as in ProcessDialogKey, so
                            ' Shift+Enter tabs backwards.
                            Return Me.ProcessTabKey(e.KeyData)
                    End Select
                Case Keys.Tab
                    Return Me.ProcessTabKey(e.KeyData)
                Case Keys.Up, Keys.Down
                    Select Case m_intKeyUpDown
                        Case enmKeyUpDown.Invalidity
                            Return False
                    End Select
                Case Keys.Left, Keys.Right
                    Select Case m_intKeyRightLeft
                        Case enmKeyRightLeft.Invalidity
                            Return False
                    End Select
                Case Keys.PageUp, Keys.PageDown
                    Select Case m_intKeyPageUpDown
                        Case enmKeyPageUpDown.Invalidity
                            Return False
                    End Select
            End Select

            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        ''' <summary>
        ''' An open list keeps Enter and Escape, as in .NET. Mono hands them to the grid, which then
        ''' ended the edit under the open list, and an X error ended the program.
        ''' </summary>
        Private Function IsKeyOfOpenList(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            ' EditingControl is Nothing while no cell is being edited, and TryCast gives Nothing
            ' for editors other than a ComboBox, so in both cases the key is not kept.
            Dim objCombo As ComboBox = TryCast(Me.EditingControl, ComboBox)
            Return objCombo IsNot Nothing AndAlso objCombo.DroppedDown AndAlso _
                   ((keyData And Keys.KeyCode) = Keys.Enter OrElse (keyData And Keys.KeyCode) = Keys.Escape)
        End Function

        ''' <summary>
        ''' Tab as the base moves it. Past the last visible column Mono's Tab goes into a hidden last
        ''' column and leaves no current cell; it then goes on to the next row, as in .NET.
        ''' </summary>
        Protected Shadows Function ProcessTabKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            ' Shadows hides rather than overrides the base method, so only calls made through this
            ' class, as in the two key handlers, reach this version. The row is read before the
            ' base call because that call moves it.
            Dim intRowIndex As Integer = Me.CurrentCellAddress.Y
            Dim blnProcessed As Boolean = MyBase.ProcessTabKey(keyData)
            ' Tabbing out of the last column of row 2 in a five-row grid leaves no current cell,
            ' so row 3, column 0 becomes current; on the last row nothing is set.
            If Me.CurrentCell Is Nothing AndAlso intRowIndex < Me.RowCount - 1 Then Me.CurrentCell = Me.Rows(intRowIndex + 1).Cells(0)
            Return blnProcessed
        End Function

    End Class
