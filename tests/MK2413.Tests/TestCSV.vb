'=========================================================================================
' 問合せ F8 ＣＳＶ（ジョブ 8）
'=========================================================================================
Public Class TestCSV

    ''' <summary>
    ''' xUnit creates a new class instance for each test, so each test gets its own empty temporary
    ''' folder.
    ''' </summary>
    Private mstrDir As String = fncフォルダ()

    '店舗、商品の範囲で F8（保存ダイアログに strFile）、書いた行とパネルのメッセージ（act後 は続けて問合せで行う操作）
    Private Function fncCSV(ByVal strTenpo As String, ByVal strSyohnF As String, ByVal strSyohnT As String, ByVal strFile As String, ByRef strMsg As String, Optional ByVal act後 As Action(Of FrmMK2413_問合せ) = Nothing) As String()
        ' The F8 message is captured before act後 runs, because the keys pressed after it can
        ' overwrite the panel message.
        Dim strMsgF8 As String = Nothing

        With gFrmプリント範囲
            .txt店舗From.Text = strTenpo
            .txt店舗To.Text = strTenpo
            .txt商品From.Text = strSyohnF
            .txt商品To.Text = strSyohnT
        End With
        ' The dialog answer is queued before F8 is pressed, so the timer can fill in the save
        ' dialog that F8 opens.
        sub実行(Sub(f)
                  subダイアログ(strFile)
                  subキー(f, Keys.F8)
                  strMsgF8 = f.CntFP.mcntFPstrMsg
                  If act後 IsNot Nothing Then act後(f)
              End Sub)
        strMsg = strMsgF8
        ' Returns Nothing when no file was written, which lets the failure test assert Null.
        ' ".CSV" is appended to the name typed in the dialog.
        If Not IO.File.Exists(strFile & ".CSV") Then Return Nothing
        Return IO.File.ReadAllLines(strFile & ".CSV", Text.Encoding.GetEncoding("shift_jis"))
    End Function

    <Fact>
    Public Sub F8で一覧をCSVに書出し次は前回のフォルダを開き中止は書かない()
        Dim strLine() As String
        Dim strMsg(1) As String

        sub開始()
        gFrmプリント範囲.txt部門From.Text = "10"
        gFrmプリント範囲.txt部門To.Text = "10"
        strLine = fncCSV("1", "", "", IO.Path.Combine(mstrDir, "在庫"), strMsg(0), 
                         Sub(f)
                             'ファイル名だけ入力すると前回のフォルダへ、中止は何も書かない
                             subダイアログ("次")
                             ' Only a file name is typed, so the file lands in the previously used
                             ' folder; the directory listing below checks this.
                             subキー(f, Keys.F8)
                             ' Nothing makes the dialog press Cancel.
                             subダイアログ(Nothing)
                             subキー(f, Keys.F8)
                             strMsg(1) = f.CntFP.mcntFPstrMsg
                         End Sub)
        Assert.Equal({"在庫一覧表(MK2413)", "",
                      "店舗,店舗名称,商品,商品名称,部門,部門名称,メーカー,メーカー名称,品番,カラー,カラー名称,サイズ,サイズ名称,原価,売価,在庫数,取置在庫,返品在庫,",
                      "1,本店,4901000000001,ニットカーディガン,10,婦人服,100,アルファ,A101,1, ブラック,2, M,2400,4900,10,0,0,"}, strLine.Take(4))
        ' The three lines before the column header row, plus four data rows.
        Assert.Equal(3 + 4, strLine.Length)
        Assert.Equal("ＣＳＶファイル書出し完了", strMsg(0))
        ' Exactly two files exist, showing that the cancelled F8 wrote nothing.
        Assert.Equal({"在庫.CSV", "次.CSV"}, IO.Directory.GetFiles(mstrDir).Select(Function(s) IO.Path.GetFileName(s)).OrderBy(Function(s) s))
        Assert.Equal("ＣＳＶファイル書出し中止", strMsg(1))
    End Sub

    <Fact>
    Public Sub 専門店はマスタに無い商品を空欄にしカラーサイズ選択ありは番号を出さない()
        Dim strLine() As String

        sub開始(Sub()
                  ' The settings are overridden after the ini is read and before the form is
                  ' shown.
                  gintColor_Select = 1
                  gintSize_Select = 1
              End Sub)
        ' The To product is left empty. The second expected row is stock whose product is not in
        ' the master, so its name fields are blank and its prices are 0.
        strLine = fncCSV("3", "4901000000012", "", IO.Path.Combine(mstrDir, "専門店"), Nothing)
        Assert.Equal({"3,郊外店,4901000000012,ソックス,30,雑貨,300,ガンマ,C304,, ホワイト,, S,200,500,13,2,1,",
                      "3,郊外店,4909999999999,,0,,,,,,,,,0,0,3,0,0,"}, strLine.Skip(3))
    End Sub

    <Fact>
    Public Sub 専門店以外は品番カラーサイズの項目を出さない()
        Dim strLine() As String

        sub開始(Sub() gintSENMON = 0)
        strLine = fncCSV("3", "4901000000012", "4901000000012", IO.Path.Combine(mstrDir, "一般"), Nothing)
        Assert.Equal({"店舗,店舗名称,商品,商品名称,部門,部門名称,原価,売価,在庫数,取置在庫,返品在庫,",
                      "3,郊外店,4901000000012,ソックス,30,雑貨,200,500,13,2,1,"}, strLine.Skip(2))
    End Sub

    <Fact>
    Public Sub 書込みできないファイルはメッセージを出し書かない()
        Dim strMsg As String = Nothing

        sub開始()
        ' File creation under /proc fails on Linux, so no CSV exists and the write-error message
        ' is expected.
        Assert.Null(fncCSV("1", "", "", "/proc/MK2413", strMsg))
        Assert.Equal("ＣＳＶファイル書込みエラー", strMsg)
    End Sub

End Class
