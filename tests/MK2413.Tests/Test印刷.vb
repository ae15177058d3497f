'=========================================================================================
' 問合せ F5 表示、F6 即印字、F7 ＰＤＦ（ジョブ 5～7）
'=========================================================================================
Public Class Test印刷

    'ＰＤＦのページ数
    Private Function fncPDFページ数(ByVal strFile As String) As Integer
        ' The lookahead excludes "/Pages" tree nodes, so only page objects are counted.
        Return Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(strFile, Text.Encoding.ASCII), "/Type\s*/Page(?!s)").Count
    End Function

    '表示中の帳票のページ数
    Private Function fnc表示ページ数(ByVal frm As mFrmRptPrint) As Integer
        ' The preview controller renders pages into memory instead of a printer, and the page-info
        ' array length is the page count.
        Dim ctl As New Drawing.Printing.PreviewPrintController
        frm.Document.PrintController = ctl
        frm.Document.Print()
        Return ctl.GetPreviewPageInfo.Length
    End Function

    <Fact>
    Public Sub F5は一覧を画面に表示し入りきらない行は次のページへ()
        Dim intPage(1) As Integer
        Dim frm帳票 As mFrmRptPrint = Nothing
        Dim i As Integer

        ' Runs twice: first with the shop range empty, then with shop 1 only.
        For i = 0 To 1
            sub開始()
            '全店 49 行、本店 12 行
            gFrmプリント範囲.txt店舗From.Text = IIf(i = 0, "", "1")
            gFrmプリント範囲.txt店舗To.Text = gFrmプリント範囲.txt店舗From.Text
            sub実行(Sub(f)
                      ' Reserved inside the inquiry action before F5, so the timer catches the
                      ' report form when F5 opens it.
                      sub予約(Of mFrmRptPrint)(Sub(p)
                                                   frm帳票 = p
                                                   intPage(i) = fnc表示ページ数(p)
                                                   p.Close()
                                               End Sub)
                      subキー(f, Keys.F5)
                  End Sub)
        Next i
        ' Per the comment above, 49 rows need 2 pages and 12 rows fit on 1.
        Assert.Equal({2, 1}, intPage)
        '閉じた帳票フォームは破棄する
        Assert.True(frm帳票.IsDisposed)
    End Sub

    <Fact>
    Public Sub F6は既定のプリンターに印刷し続けて押してもキーを受ける()
        Dim strDir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Only PDFs written since the start, with 1 second of tolerance, count as output of this
        ' test.
        Dim dtmStart As Date = Now
        Dim strFile() As String = {}
        Dim intPage As Integer
        Dim bln残り As Boolean
        Dim blnFocus As Boolean = True

        sub開始()
        sub実行(Sub(f)
                  For i = 1 To 5
                      ' Or accumulates the result, so any press that leaves the report form open
                      ' makes the test fail.
                      bln残り = bln残り Or fncキー残り(Of mFrmRptPrint)(f, Keys.F6)
                      If i = 1 Then
                          'プリンター（cups-pdf）が ~/PDF に書くまで待つ（続く印刷は同じファイルに上書きする）
                          Do While strFile.Length = 0 And Now < dtmStart.AddSeconds(60)
                              Threading.Thread.Sleep(500)
                              If IO.Directory.Exists(strDir) Then
                                  strFile = IO.Directory.GetFiles(strDir, "*.pdf").Where(Function(s) IO.File.GetLastWriteTime(s) >= dtmStart.AddSeconds(-1)).ToArray
                              End If
                          Loop
                          ' Waits one more second so the file is finished before it is read.
                          Threading.Thread.Sleep(1000)
                          ' The page count is read only when exactly one new PDF is found;
                          ' otherwise intPage stays 0 and the assertion fails.
                          If strFile.Length = 1 Then intPage = fncPDFページ数(strFile(0))
                      End If
                      '帳票フォームが終わった後も問合せにキーボードのフォーカスがある（ウィンドウマネージャーのある画面で）
                      For j = 1 To 10
                          ' Pumps messages for about a second so focus changes settle before
                          ' ContainsFocus is checked.
                          Application.DoEvents()
                          Threading.Thread.Sleep(100)
                      Next j
                      blnFocus = blnFocus And f.ContainsFocus
                  Next i
              End Sub)
        Assert.False(bln残り, "印刷後も帳票フォームが開いている")
        Assert.True(blnFocus, "印刷後に問合せがキーを受けない")
        Assert.Equal(2, intPage)
    End Sub

    <Fact>
    Public Sub F7は選んだファイルにPDFを書き中止は書かない()
        Dim strFile As String = IO.Path.Combine(fncフォルダ(), "在庫")
        Dim strMsg(1) As String
        Dim bln残り As Boolean

        sub開始()
        sub実行(Sub(f)
                  subダイアログ(strFile)
                  bln残り = fncキー残り(Of mFrmRptPrint)(f, Keys.F7)
                  ' Captured before the second F7, which replaces the panel message.
                  strMsg(0) = f.CntFP.mcntFPstrMsg
                  subダイアログ(Nothing)
                  subキー(f, Keys.F7)
                  strMsg(1) = f.CntFP.mcntFPstrMsg
              End Sub)
        Assert.False(bln残り, "ＰＤＦ出力後も帳票フォームが開いている")
        Assert.Equal(2, fncPDFページ数(strFile & ".PDF"))
        ' Only one file in the folder, showing that the cancelled F7 wrote nothing.
        Assert.Equal(1, IO.Directory.GetFiles(IO.Path.GetDirectoryName(strFile)).Length)
        Assert.Equal({"ＰＤＦデータ書出し中", "ＰＤＦファイル書出し中止"}, strMsg)
    End Sub

End Class
