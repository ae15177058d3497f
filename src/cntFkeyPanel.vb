Namespace cntFkeyPanel

    '=========================================================================================
    ' 処理名称：cntFkeyPanel
    ' 処理説明：画面下部のファンクションボタン（F1～F12）、メッセージ、プログレスバー
    '=========================================================================================
    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' The setting arrays run from 0 to 24, but only indexes 1 to 12 are shown on buttons.
        ''' </summary>
        Public mcntFPintF_FUNC(24) As Boolean       'ボタン使用可否
        Public mcntFPstrL_NAME(24) As String        'キー名称（F1等）
        Public mcntFPstrB_NAME(24) As String        'ボタン名称
        Public mcntFPcolBColor(24) As Color         '背景色
        Public mcntFPcolFColor(24) As Color         '文字色
        Public mcntFPstrMsg As String               'メッセージ
        ''' <summary>
        ''' The current value must not exceed the maximum, since cntsubFP_Disp assigns both to the
        ''' ProgressBar.
        ''' </summary>
        Public mcntFPintPbar(1) As Integer          'プログレスバー 0:最大値 1:現在値

        '=========================================================================================
        ' 処理名称：cntFkey_Down
        ' 処理説明：使用可能なファンクションボタンが押された（引数：キー番号）
        '=========================================================================================
        Public Event cntFkey_Down(ByVal e As Integer)

        ''' <summary>
        ''' Buttons sit at indexes 1 to 12, and index 0 is never created.
        ''' </summary>
        Private mbtnFkey(12) As Button
        Private mlblMsg As New Label
        Private mpbrBar As New ProgressBar

        Public Sub New()
            Dim i As Integer

            mlblMsg.Location = New Point(8, 4)
            mlblMsg.Size = New Size(700, 20)
            Me.Controls.Add(mlblMsg)
            mpbrBar.Location = New Point(720, 4)
            mpbrBar.Size = New Size(288, 18)
            Me.Controls.Add(mpbrBar)
            For i = 1 To 12
                mbtnFkey(i) = New Button
                mbtnFkey(i).Tag = i
                '４つ毎に間隔を空ける
                mbtnFkey(i).Location = New Point(8 + (i - 1) * 80 + ((i - 1) \ 4) * 24, 30)
                mbtnFkey(i).Size = New Size(76, 60)
                ' TabStop is off so focus stays on the form's own fields.
                mbtnFkey(i).TabStop = False
                AddHandler mbtnFkey(i).Click, AddressOf subFkey_Click
                Me.Controls.Add(mbtnFkey(i))
            Next i
            ' Running Init here means every button starts blank and disabled until the owner sets
            ' and displays its own settings.
            mcntFP_Init()
        End Sub

        '=========================================================================================
        ' 処理名称：mcntFP_Init
        ' 処理説明：ボタン設定、メッセージ、プログレスバーの初期化
        '=========================================================================================
        Public Sub mcntFP_Init()
            Dim i As Integer
            For i = 0 To 24
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next i
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
            ' All three displays are refreshed so the cleared settings show at once.
            cntsubFP_Disp(1)
            cntsubFP_Disp(5)
            cntsubFP_Disp(6)
        End Sub

        '=========================================================================================
        ' 処理名称：cntsubFP_Disp
        ' 処理説明：表示 1:ボタン 5:メッセージ 6:プログレスバー
        '=========================================================================================
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Dim i As Integer

            Select Case intMode
                Case 1
                    For i = 1 To 12
                        mbtnFkey(i).Text = mcntFPstrL_NAME(i) & vbCrLf & mcntFPstrB_NAME(i)
                        mbtnFkey(i).BackColor = mcntFPcolBColor(i)
                        mbtnFkey(i).ForeColor = mcntFPcolFColor(i)
                        ' A disabled button cannot be clicked, and cntFkey_Down_Chk checks the
                        ' same Enabled flag for keyboard presses.
                        mbtnFkey(i).Enabled = mcntFPintF_FUNC(i)
                    Next i
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                    mlblMsg.Refresh()
                Case 6
                    ' Maximum is set before Value so that a larger new value is accepted.
                    mpbrBar.Maximum = mcntFPintPbar(0)
                    mpbrBar.Value = mcntFPintPbar(1)
                    mpbrBar.Refresh()
            End Select
        End Sub

        '=========================================================================================
        ' 処理名称：cntFkey_Down_Chk
        ' 処理説明：キーボードのファンクションキー　使用可能なボタンの場合のみ押下とする
        '=========================================================================================
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            ' The range check keeps the index within the created buttons, 1 to 12.
            If intKey >= 1 And intKey <= 12 Then
                If mbtnFkey(intKey).Enabled = True Then
                    RaiseEvent cntFkey_Down(intKey)
                End If
            End If
        End Sub

        Private Sub subFkey_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The button number stored in Tag at construction becomes the event argument.
            RaiseEvent cntFkey_Down(CType(sender, Button).Tag)
        End Sub

    End Class

End Namespace
