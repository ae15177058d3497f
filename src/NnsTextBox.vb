Namespace NnsTextBox

    '=========================================================================================
    ' 処理名称：NnsTextBox
    ' 処理説明：画面デザイナーが設定するNns項目を持つテキストボックス
    '=========================================================================================
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        '入力文字種別
        Public Enum CHAR_MODE
            ALL
        End Enum

        '使用モード
        Public Enum USE_MODE
            ALL
        End Enum

        ''' <summary>
        ''' These properties only hold designer-set values. Nothing in this class reads them, so
        ''' they do not limit input by themselves.
        ''' </summary>
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.ALL
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer = 32767
        ''' <summary>
        ''' The defaults allow values up to 99999999 and up to 32767 bytes, with both enums fixed at
        ''' their single member ALL.
        ''' </summary>
        Public Property NnsMaxValue As Decimal = 99999999
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE = USE_MODE.ALL
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean = True
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean = True
        Public Property Nnsﾏｲﾅｽ As Boolean

    End Class

End Namespace
