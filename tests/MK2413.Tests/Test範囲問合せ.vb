'=========================================================================================
' プリント範囲 → F12 → 問合せ → F1（ジョブ 1～4、9）
'=========================================================================================
Public Class Test範囲問合せ

    '問合せの行（店舗, 商品）
    Private Function fnc行() As String()
        ' Mod binds tighter than &, so the product code is reduced first. For example, shop 2 with
        ' product 4901000000012 gives "2:12".
        Return gdtbMain.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TENPO") & ":" & r("SYOHN") Mod 100)).ToArray
    End Function

    <Fact>
    Public Sub F12で条件の在庫と名称を問合せに表示しF1で戻る()
        Dim strHead() As String = Nothing
        Dim strName() As String = Nothing
        Dim intRows, intWidth As Integer
        Dim blnHINCOSI, blnTo As Boolean

        sub開始()
        With gFrmプリント範囲
            Assert.Equal({"サンプル商事", "在庫一覧表", "店舗番号:", "1", "山田"}, { .CntHP.mcntHP_NAME(0), .CntHP.mcntHP_NAME(1), .CntHP.mcntHP_NAME(3), .CntHP.mcntHP_NAME(4), .CntHP.mcntHP_NAME(8)})
            .txt店舗From.Text = "1"
            .txt店舗To.Text = "2"
            .txt部門From.Text = "10"
            .txt部門To.Text = "10"
            .txtサイズFrom.Text = "2"
            .txtサイズTo.Text = "2"
        End With
        ' Values are read while the inquiry is open, then F1 closes it.
        sub予約(Of FrmMK2413_問合せ)(
            Sub(f)
                strName = {f.lblTenpo_FNm.Text, f.lblTenpo_TNm.Text, f.lbl3.Text, f.txt3_F.Text, f.lbl3_F.Text, f.lbl8.Text, f.lbl8_F.Text, f.lblDate.Text, f.txtDate_F.Text}
                blnTo = f.txtTEnpo_T.Visible
                strHead = f.dgvMK2413.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray
                blnHINCOSI = f.dgvMK2413.Columns("HINCOSI").Visible
                intRows = f.dgvMK2413.Rows.Count
                intWidth = f.dgvMK2413.Width
                subキー(f, Keys.F1)
            End Sub)
        ' The assertions below rely on this call returning only after the reserved F1 has closed
        ' the inquiry.
        subキー(gFrmプリント範囲, Keys.F12)

        '部門 10、サイズ 2（M）の商品は 1 と 3（駅前店の商品 1 も同じ）
        Assert.Equal({"1:1", "1:3", "2:1", "2:3"}, fnc行())
        Assert.Equal({"本店", "駅前店", "部門", "10", "婦人服", "サイズ", "M", "日付", Format(Today, "yyyy/MM/dd")}, strName)
        Assert.True(blnTo)
        Assert.Equal({"店舗", "店舗名称", "部門", "商品", "商品名称", "品番･カラー･サイズ", "原価", "売価", "在庫数", "取置在庫", "返品在庫"}, strHead)
        Assert.True(blnHINCOSI)
        ' Four rows keep the narrower width; the all-shops test below expects 972 for 49 rows.
        Assert.Equal({4, 954}, {intRows, intWidth})
        'F1 で問合せを閉じてプリント範囲へ戻る
        Assert.Empty(Application.OpenForms.OfType(Of FrmMK2413_問合せ))
        Assert.True(gFrmプリント範囲.Visible)
        gFrmプリント範囲.Close()
    End Sub

    <Fact>
    Public Sub 単一項目と日付で絞り19行以上は一覧を広げる()
        Dim intWidth As Integer

        sub開始()
        sub実行(Sub(f) intWidth = f.dgvMK2413.Width)
        '全店全商品（北口店まで）と商品マスタに無い在庫
        Assert.Equal(49, gdtbMain.Rows.Count)
        Assert.Equal(972, intWidth)

        sub開始()
        gFrmプリント範囲.txt品番From.Text = "A101"
        gFrmプリント範囲.txt日付From.Text = "2026/11/30"
        sub実行(Sub(f) intWidth = f.dgvMK2413.Width)
        ' The item-number filter leaves one row per shop.
        Assert.Equal({"1:1", "2:1", "3:1", "4:1"}, fnc行())
        '11/30 時点の在庫
        Assert.Equal(15, gdtbMain.Rows(0)("KOSU"))
        Assert.Equal(954, intWidth)
    End Sub

    <Fact>
    Public Sub 店舗が範囲でない場合はToを隠し専門店以外は品番カラーサイズを出さない()
        Dim blnTo, blnHINCOSI As Boolean
        Dim strHead As String = Nothing

        sub開始(Sub()
                  ' Changed after the definitions are read but before Show, so the form starts
                  ' with the To box for shop hidden.
                  gFrmプリント範囲.gudt項目Data(1).mintToTxtFlag = 0
                  gintSENMON = 0
                  ' Overriding slot 4's Nm11 shows that the HINCOSI column header comes from this
                  ' field, even while the column is hidden.
                  gudt帳票ヘッダー項目Data(4).mstrHeaderNm11 = "品番色サイズ"
              End Sub)
        Assert.False(gFrmプリント範囲.txt店舗To.Visible)
        gFrmプリント範囲.txt店舗From.Text = "2"
        sub実行(Sub(f)
                  blnTo = f.txtTEnpo_T.Visible
                  blnHINCOSI = f.dgvMK2413.Columns("HINCOSI").Visible
                  strHead = f.dgvMK2413.Columns("HINCOSI").HeaderText
              End Sub)
        Assert.Equal(12, gdtbMain.Rows.Count)
        ' With only From given and To hidden, the rows are limited to shop 2.
        Assert.All(gdtbMain.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(2, r("TENPO")))
        Assert.False(blnTo)
        Assert.False(blnHINCOSI)
        Assert.Equal("品番色サイズ", strHead)
    End Sub

    <Fact>
    Public Sub 使用不可のキーは何もせずF1でプログラムを終える()
        Dim blnOpen As Boolean

        sub開始()
        ' F12 is disabled and the display refreshed, so pressing it opens nothing and the
        ' reservation never fires. The leftover entry is cleared by the next sub開始.
        gFrmプリント範囲.CntFP.mcntFPintF_FUNC(12) = False
        gFrmプリント範囲.CntFP.cntsubFP_Disp(1)
        sub予約(Of FrmMK2413_問合せ)(Sub(f)
                                           blnOpen = True
                                           subキー(f, Keys.F1)
                                       End Sub)
        subキー(gFrmプリント範囲, Keys.F12)
        Assert.False(blnOpen)
        subキー(gFrmプリント範囲, Keys.F1)
        ' F1 on the range form closes it, and the form is disposed.
        Assert.True(gFrmプリント範囲.IsDisposed)
    End Sub

End Class
