'=========================================================================================
' テスト用：Sub Main と同じ開始処理、フォームのキー処理、モーダル表示中の操作
'=========================================================================================
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestHelper

    ''' <summary>
    ''' Each entry pairs a test on the topmost form with an action. The timer checks only the head
    ''' entry, so entries run strictly in order, and a head that never matches blocks every later
    ''' one.
    ''' </summary>
    Private mque操作 As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread and keeps ticking inside the message loop of a
    ''' modal ShowDialog. That is how forms opened by key handling get operated.
    ''' </summary>
    Private WithEvents mtim操作 As New Timer With {.Interval = 200}

    '設定ファイル、ＤＢ、帳票定義を読み、プリント範囲フォームを表示する（gintSENMON 等は読んだ後に変えられる）
    Public Sub sub開始(Optional ByVal act設定 As Action = Nothing)
        ' Clears reservations left over from the previous test.
        mque操作.Clear()
        sub初期処理()
        If act設定 IsNot Nothing Then act設定()
        ' Show is used instead of Application.Run, so the test continues while the form is open.
        gFrmプリント範囲.Show()
    End Sub

    'フォームのキー処理にファンクションキーを渡す
    Public Sub subキー(ByVal frm As Form, ByVal key As Keys)
        ' Calls the protected OnKeyDown by reflection, skipping focus and the message loop. The
        ' call returns only after the form's key handling, including any modal form it opens, has
        ' finished.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(key)})
    End Sub

    '条件を入力して F12（問合せが開いたら act の後 F1 で戻る）
    Public Sub sub実行(ByVal act As Action(Of FrmMK2413_問合せ))
        ' The reservation is made before F12 because the key call does not return while the
        ' inquiry is open. F1 inside the reserved action closes it.
        sub予約(Of FrmMK2413_問合せ)(Sub(f)
                                           act(f)
                                           subキー(f, Keys.F1)
                                       End Sub)
        subキー(gFrmプリント範囲, Keys.F12)
        gFrmプリント範囲.Close()
    End Sub

    '最前面のフォームが T になったら act を行う（モーダル表示中のタイマーで動く）
    Public Sub sub予約(Of T As Form)(ByVal act As Action(Of T))
        mque操作.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) act(f)))
        mtim操作.Start()
    End Sub

    'キーを押し、キーの処理が T のフォームを開いたまま戻らないときはそれを閉じて True を返す
    Public Function fncキー残り(Of T As Form)(ByVal frm As Form, ByVal key As Keys) As Boolean
        Dim bln残り As Boolean = False
        ' A Date of Nothing is Date.MinValue. The first time form T is seen topmost, the time is
        ' recorded, and the action fires only once T has stayed topmost for 2 seconds.
        Dim dtm表示 As Date = Nothing
        Dim kvp As New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f)
                If Not TypeOf f Is T Then Return False
                '表示から２秒たっても最前面のときだけ数える（閉じる途中で見えていただけのときは数えない）
                If dtm表示 = Nothing Then dtm表示 = Now
                Return Now >= dtm表示.AddSeconds(2)
            End Function,
            Sub(f)
                bln残り = True
                ' Setting DialogResult closes the modal form.
                f.DialogResult = DialogResult.Cancel
            End Sub)

        mque操作.Enqueue(kvp)
        mtim操作.Start()
        subキー(frm, key)
        '予約が残っていれば取り消す
        mque操作 = New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))(mque操作.Where(Function(q) Not q.Equals(kvp)))
        Return bln残り
    End Function

    '保存ダイアログにファイル名を入力して保存（Nothing は中止）
    Public Sub subダイアログ(ByVal strFile As String)
        mque操作.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "DialogForm",
            Sub(f)
                If strFile Is Nothing Then
                    CType(f.CancelButton, Button).PerformClick()
                Else
                    ' The default file name contains the program ID, which identifies the
                    ' file-name combo box; its text is then replaced.
                    f.Controls.OfType(Of ComboBox).First(Function(c) c.Text.Contains(gstrPGMID)).Text = strFile
                    CType(f.AcceptButton, Button).PerformClick()
                End If
            End Sub))
        mtim操作.Start()
    End Sub

    Private Sub mtim操作_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mtim操作.Tick
        Dim frm As Form

        If mque操作.Count = 0 Then
            mtim操作.Stop()
            Return
        End If
        '最前面の表示中のフォーム（Mono の印刷プレビューは非表示のフォームを残す）
        frm = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible)
        If mque操作.Peek.Key.Invoke(frm) Then
            '操作の中でモーダルを開いてもタイマーが動くよう、タイマーの外で行う
            Dim act As Action(Of Form) = mque操作.Dequeue.Value
            ' BeginInvoke lets Tick return before the action runs, so a modal form opened by the
            ' action does not stop the timer.
            frm.BeginInvoke(Sub() act(frm))
        End If
    End Sub

    'テスト用の空のフォルダ
    Public Function fncフォルダ() As String
        ' The GUID in "N" format makes the folder name unique for each call.
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath, "MK2413_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        Return strDir
    End Function

End Module
