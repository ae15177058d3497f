Namespace cntHaedPanel

    '=========================================================================================
    ' 処理名称：cntHeadPanel
    ' 処理説明：画面上部のヘッダー（会社名、帳票名、バージョン、店舗番号、端末番号、担当者）
    '=========================================================================================
    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Fill these and then call mcntHP_Disp, because the labels change only there. Indexes 0 to
        ''' 2 form the top row and 3 to 8 the second.
        ''' </summary>
        Public mcntHP_NAME(8) As String             'ヘッダー名称 0～8
        Private mlblName(8) As Label

        Public Sub New()
            Dim i As Integer
            ' X position for each of the nine labels, in index order.
            Dim intX() As Integer = {8, 300, 860, 8, 88, 300, 380, 600, 680}

            Me.BackColor = Color.Navy
            For i = 0 To 8
                mlblName(i) = New Label
                mlblName(i).ForeColor = Color.White
                mlblName(i).AutoSize = True
                '１行目：会社名、帳票名、バージョン　２行目：店舗、端末、担当者
                mlblName(i).Location = New Point(intX(i), IIf(i < 3, 12, 56))
                Me.Controls.Add(mlblName(i))
            Next i
            ' Only the title label at index 1 gets the larger bold font.
            mlblName(1).Font = New Font(Me.Font.FontFamily, 16, FontStyle.Bold)
        End Sub

        '=========================================================================================
        ' 処理名称：mcntHP_Init
        ' 処理説明：ヘッダー名称の初期化
        '=========================================================================================
        Public Sub mcntHP_Init()
            Dim i As Integer
            For i = 0 To 8
                mcntHP_NAME(i) = ""
            Next i
            ' Init also clears the labels on screen, not just the array.
            mcntHP_Disp()
        End Sub

        '=========================================================================================
        ' 処理名称：mcntHP_Disp
        ' 処理説明：ヘッダー名称の表示
        '=========================================================================================
        Public Sub mcntHP_Disp()
            Dim i As Integer
            For i = 0 To 8
                mlblName(i).Text = mcntHP_NAME(i)
            Next i
        End Sub

    End Class

End Namespace
