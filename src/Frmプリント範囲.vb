Namespace Frmプリント範囲

    '=========================================================================================
    ' 処理名称：mFrmプリント範囲
    ' 処理説明：プリント範囲（店舗、日付、帳票定義の検索項目）を入力し、在庫を検索して問合せを表示する
    '=========================================================================================
    Public Class mFrmプリント範囲
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Slots 1 to 26 are read by key, and slot 0 is never read. A key whose mintIndex is above
        ''' 0 is shown, and mintIndex picks its display row. mintToTxtFlag = 1 gives the key a
        ''' From～To range.
        ''' </summary>
        Public gudt項目Data(26) As udt項目Data     '検索項目（キー＝添字）

        Friend CntHP As New cntHaedPanel.cntHeadPanel
        ''' <summary>
        ''' Declared WithEvents so that CntFP_cntFkey_Down receives the panel's cntFkey_Down event,
        ''' which is raised both by button clicks and by the keyboard path in KeyDown.
        ''' </summary>
        Friend WithEvents CntFP As New cntFkeyPanel.cntFkeyPanel

        '店舗、日付
        Friend lbl店舗, lbl日付, lbl店舗NmFrom, lbl店舗NmTo As New Label
        Friend txt店舗From, txt店舗To, txt日付From As New NnsTextBox.NnsTextBox
        '検索項目
        Friend txt大分類From, txt大分類To, txt分類From, txt分類To, txt部門From, txt部門To As New NnsTextBox.NnsTextBox
        Friend txt仕入先From, txt仕入先To, txtメーカーFrom, txtメーカーTo, txt商品From, txt商品To As New NnsTextBox.NnsTextBox
        Friend txt得意先From, txt得意先To, txt担当者From, txt担当者To, txtクラスFrom, txtクラスTo As New NnsTextBox.NnsTextBox
        Friend txt委託From, txt委託To, txtレポートFrom, txtレポートTo, txtレジFrom, txtレジTo As New NnsTextBox.NnsTextBox
        Friend txt品番From, txt品番to, txtカラーFrom, txtカラーTo, txtサイズFrom, txtサイズTo As New NnsTextBox.NnsTextBox
        Friend txt季節From, txt季節To, txt年月日From, txt年月日To, txt年月日２From, txt年月日２To As New NnsTextBox.NnsTextBox
        Friend txt年月日３From, txt年月日３To, txt年月日４From, txt年月日４To, txt年月日５From, txt年月日５To As New NnsTextBox.NnsTextBox
        Friend txtカラー名称From, txtカラー名称To, txtサイズ名称From, txtサイズ名称To As New NnsTextBox.NnsTextBox
        Friend lbl大分類NmFrom, lbl大分類NmTo, lbl分類NmFrom, lbl分類NmTo, lbl部門NmFrom, lbl部門NmTo As New Label
        Friend lbl仕入先NmFrom, lbl仕入先NmTo, lblメーカーNmFrom, lblメーカーNmTo, lblクラスNmFrom, lblクラスNmTo As New Label
        Friend lblレジNmFrom, lblレジNmTo, lblカラーNmFrom, lblカラーNmTo, lblサイズNmFrom, lblサイズNmTo As New Label
        Friend lbl季節NmFrom, lbl季節NmTo As New Label

        'キー＝添字の入力欄、名称
        Private mtxtF(), mtxtT() As NnsTextBox.NnsTextBox
        ''' <summary>
        ''' These arrays are indexed by the same key as gudt項目Data, and Nothing marks a key that has
        ''' no such box or label. Every key with a name master in fncマスタ (1, 6, 8, 17, 18) has both
        ''' From and To name labels, so sub実行 can write to them.
        ''' </summary>
        Private mlblF(), mlblT() As Label

        'ファンクションキー番号
        Private Const C_F終了 As Integer = 1
        ''' <summary>
        ''' These numbers are the button positions on cntFkeyPanel and the value it passes in
        ''' cntFkey_Down.
        ''' </summary>
        Private Const C_F実行 As Integer = 12

        Public Sub New()
            Me.ClientSize = New Size(1012, 723)
            ' KeyPreview lets the form see F1 to F12 in KeyDown even while a text box has focus.
            Me.KeyPreview = True
            Me.StartPosition = FormStartPosition.CenterScreen
            CntHP.Size = New Size(1008, 88)
            CntFP.Location = New Point(0, 620)
            CntFP.Size = New Size(1016, 100)
            Me.Controls.Add(CntHP)
            Me.Controls.Add(CntFP)

            ' The key arrays are built in the constructor body, after the field initializers have
            ' created the controls, so each slot refers to the same instance that Load places. Key
            ' 2 (date) has a From box only, and key 3 has nothing in any array.
            mtxtF = {Nothing, txt店舗From, txt日付From, Nothing, txt大分類From, txt分類From, txt部門From, txt仕入先From,
                txtメーカーFrom, txt商品From, txt得意先From, txt担当者From, txtクラスFrom, txt委託From, txtレポートFrom,
                txtレジFrom, txt品番From, txtカラーFrom, txtサイズFrom, txt季節From, txt年月日From, txt年月日２From,
                txt年月日３From, txt年月日４From, txt年月日５From, txtカラー名称From, txtサイズ名称From}
            mtxtT = {Nothing, txt店舗To, Nothing, Nothing, txt大分類To, txt分類To, txt部門To, txt仕入先To,
                txtメーカーTo, txt商品To, txt得意先To, txt担当者To, txtクラスTo, txt委託To, txtレポートTo,
                txtレジTo, txt品番to, txtカラーTo, txtサイズTo, txt季節To, txt年月日To, txt年月日２To,
                txt年月日３To, txt年月日４To, txt年月日５To, txtカラー名称To, txtサイズ名称To}
            mlblF = {Nothing, lbl店舗NmFrom, Nothing, Nothing, lbl大分類NmFrom, lbl分類NmFrom, lbl部門NmFrom, lbl仕入先NmFrom,
                lblメーカーNmFrom, Nothing, Nothing, Nothing, lblクラスNmFrom, Nothing, Nothing,
                lblレジNmFrom, Nothing, lblカラーNmFrom, lblサイズNmFrom, lbl季節NmFrom, Nothing, Nothing,
                Nothing, Nothing, Nothing, Nothing, Nothing}
            mlblT = {Nothing, lbl店舗NmTo, Nothing, Nothing, lbl大分類NmTo, lbl分類NmTo, lbl部門NmTo, lbl仕入先NmTo,
                lblメーカーNmTo, Nothing, Nothing, Nothing, lblクラスNmTo, Nothing, Nothing,
                lblレジNmTo, Nothing, lblカラーNmTo, lblサイズNmTo, lbl季節NmTo, Nothing, Nothing,
                Nothing, Nothing, Nothing, Nothing, Nothing}
        End Sub

        Private Sub mFrmプリント範囲_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Dim j As Integer

            Me.Text = gHeaderTitle & "（" & gstrPGMID & "）"
            ' The default date is today in yyyy/MM/dd, which fnc条件値 later turns back into a Date
            ' with CDate.
            txt日付From.Text = Format(Today, "yyyy/MM/dd")

            'ヘッダ設定
            CntHP.mcntHP_Init()
            ' Indexes 0 to 2 form the header's top row and 3 to 8 its second row, as placed by
            ' cntHeadPanel.
            CntHP.mcntHP_NAME(0) = gstrIni会社名
            CntHP.mcntHP_NAME(1) = gHeaderTitle
            CntHP.mcntHP_NAME(2) = gstrVER
            CntHP.mcntHP_NAME(3) = "店舗番号:"
            CntHP.mcntHP_NAME(4) = gintIni店舗
            CntHP.mcntHP_NAME(5) = "端末番号:"
            CntHP.mcntHP_NAME(6) = gintIni端末
            CntHP.mcntHP_NAME(7) = "担当者:"
            CntHP.mcntHP_NAME(8) = gstrIni担当者
            CntHP.mcntHP_Disp()

            'ファンクションボタン
            CntFP.mcntFP_Init()
            CntFP.mcntFPintF_FUNC(C_F終了) = True
            CntFP.mcntFPstrL_NAME(C_F終了) = "F1"
            CntFP.mcntFPstrB_NAME(C_F終了) = "終了"
            CntFP.mcntFPcolBColor(C_F終了) = Color.LightCoral
            CntFP.mcntFPintF_FUNC(C_F実行) = True
            CntFP.mcntFPstrL_NAME(C_F実行) = "F12"
            CntFP.mcntFPstrB_NAME(C_F実行) = "実行"
            CntFP.mcntFPcolBColor(C_F実行) = Color.LightSkyBlue
            CntFP.cntsubFP_Disp(1)

            '項目の配置　表示行（1:店舗 2:日付 3～8:検索項目）に項目名、From、名称、～、To、名称
            For j = 1 To 26
                With gudt項目Data(j)
                    If mtxtF(j) IsNot Nothing Then
                        ' An unconfigured key stays hidden and, because sub項目配置 is never called
                        ' for it, is never added to the form.
                        mtxtF(j).Visible = (.mintIndex > 0)
                        If mlblF(j) IsNot Nothing Then mlblF(j).Visible = mtxtF(j).Visible
                    End If
                    If mtxtT(j) IsNot Nothing Then
                        ' The To box appears only for a configured key that is also marked as a
                        ' range.
                        mtxtT(j).Visible = (.mintIndex > 0 And .mintToTxtFlag = 1)
                        If mlblT(j) IsNot Nothing Then mlblT(j).Visible = mtxtT(j).Visible
                    End If
                    If .mintIndex > 0 Then
                        ' Keys 1 and 2 reuse the fixed store and date captions, and every other
                        ' key gets a new caption label.
                        Dim lblL As Label = IIf(j = 1, lbl店舗, IIf(j = 2, lbl日付, New Label))
                        lblL.Text = .mstrName
                        If .mintToTxtFlag = 1 Then
                            ' Row Y is mintIndex * 34 + 76. For example, mintIndex 1 gives 110,
                            ' just below the 88-high header, and mintIndex 3 gives 178.
                            Call sub項目配置(.mintIndex * 34 + 76, lblL, mtxtF(j), mlblF(j), New Label With {.Text = "～"}, mtxtT(j), mlblT(j))
                        Else
                            ' A single-value row passes only caption, From box and name, so it
                            ' fills the first three column slots.
                            Call sub項目配置(.mintIndex * 34 + 76, lblL, mtxtF(j), mlblF(j))
                        End If
                    End If
                End With
            Next j
        End Sub

        '１行分の配置（Nothing の部品は置かない）
        Private Sub sub項目配置(ByVal intY As Integer, ByVal ParamArray ctlRow() As Control)
            ' Slot i of the argument list always goes to column i. A Nothing entry leaves its
            ' column empty without shifting the later controls, so the To columns line up across
            ' rows.
            Dim intX() As Integer = {24, 130, 236, 442, 474, 580}
            Dim intW() As Integer = {100, 100, 200, 26, 100, 200}
            Dim i As Integer

            For i = 0 To ctlRow.Length - 1
                If ctlRow(i) IsNot Nothing Then
                    ctlRow(i).SetBounds(intX(i), intY, intW(i), 20)
                    ' Every label placed here gets a 3D border, including captions and the "～"
                    ' separator.
                    If TypeOf ctlRow(i) Is Label Then CType(ctlRow(i), Label).BorderStyle = BorderStyle.Fixed3D
                    Me.Controls.Add(ctlRow(i))
                End If
            Next i
        End Sub

        '=========================================================================================
        ' 処理説明：ファンクションキー押下時の処理
        '=========================================================================================
        Private Sub mFrmプリント範囲_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
            ' F1 to F12 have key codes 112 to 123, so subtracting 111 gives the button number. For
            ' example, F12 (123) gives 12.
            If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
                ' The panel raises cntFkey_Down only if that button is enabled, so keys for
                ' disabled buttons do nothing.
                CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
            End If
        End Sub

        Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
            Select Case e
                Case C_F終了
                    Me.Close()
                Case C_F実行
                    Call sub実行()
            End Select
        End Sub

        '=========================================================================================
        ' 処理名称：sub実行
        ' 処理説明：名称表示、在庫検索（日付時点の最新在庫）、問合せ表示　空欄の項目は条件なし
        '=========================================================================================
        Private Sub sub実行()
            Dim strSQL As String
            Dim lstParam As New List(Of Object)
            Dim strCol As String
            Dim j As Integer
            Dim frm As FrmMK2413_問合せ

            ' DISTINCT ON (tenpo, syohn), combined with the final ORDER BY ... zdate DESC, keeps
            ' one stock row per store and product: the latest one that passes the conditions. The
            ' LATERAL subquery prefers the store's own product row over the store-0 row. The LEFT
            ' JOINs keep stock rows that have no product, with COALESCE turning their amounts into
            ' 0.
            strSQL = "SELECT DISTINCT ON (z.tenpo, z.syohn) z.tenpo AS ""TENPO"", t.name AS ""TNAME"", z.syohn AS ""SYOHN""," &
                " s.name AS ""SNAME"", COALESCE(s.bumon, 0) AS ""BUMON"", COALESCE(s.dkin, 0) AS ""DKIN"", COALESCE(s.ukin, 0) AS ""UKIN""," &
                " z.kosu AS ""KOSU"", z.tkosu AS ""TKOSU"", z.hkosu AS ""HKOSU"", s.hinban || ' ' || c.name || ' ' || sz.name AS ""HINCOSI""" &
                " FROM zaiko z JOIN tenpo t ON t.kaisya = z.kaisya AND t.code = z.tenpo" &
                " LEFT JOIN LATERAL (SELECT * FROM syohn WHERE kaisya = z.kaisya AND syohn = z.syohn AND tenpo IN (z.tenpo, 0)" &
                " ORDER BY tenpo DESC LIMIT 1) s ON TRUE" &
                " LEFT JOIN color c ON c.kaisya = z.kaisya AND c.code = s.colono" &
                " LEFT JOIN size sz ON sz.kaisya = z.kaisya AND sz.code = s.sizeno" &
                " WHERE z.kaisya = @p0"
            ' Each placeholder is numbered with lstParam.Count before its value is added, so @pN
            ' always matches list position N, which is how pfcDB_Select names parameters. For
            ' example, the first condition after @p0 becomes @p1.
            lstParam.Add(gintIni会社)

            For j = 1 To 26
                ' Only keys configured on this screen add names or conditions. An empty box adds
                ' no condition.
                If gudt項目Data(j).mintIndex > 0 Then
                    '名称
                    If fncマスタ(j) <> "" Then
                        ' Val turns the box text into a number for the name lookup. An empty box
                        ' clears the name label.
                        mlblF(j).Text = IIf(mtxtF(j).Text = "", "", gFnc名称取得(fncマスタ(j), Val(mtxtF(j).Text)))
                        ' The To name is refreshed only when the key shows a To box.
                        If mtxtT(j).Visible Then
                            mlblT(j).Text = IIf(mtxtT(j).Text = "", "", gFnc名称取得(fncマスタ(j), Val(mtxtT(j).Text)))
                        End If
                    End If
                    '条件
                    strCol = fncSQL項目(j)
                    ' For a range key, each filled bound adds its own condition: From adds >=, and
                    ' To adds <=. With only From filled, there is no upper limit.
                    If strCol <> "" And gudt項目Data(j).mintToTxtFlag = 1 Then
                        If mtxtF(j).Text <> "" Then
                            strSQL &= " AND " & strCol & " >= @p" & lstParam.Count
                            lstParam.Add(fnc条件値(j, mtxtF(j).Text))
                        End If
                        If mtxtT(j).Text <> "" Then
                            strSQL &= " AND " & strCol & " <= @p" & lstParam.Count
                            lstParam.Add(fnc条件値(j, mtxtT(j).Text))
                        End If
                    ElseIf strCol <> "" And mtxtF(j).Text <> "" Then
                        '日付はその日以前
                        strSQL &= " AND " & strCol & IIf(j = 2, " <= @p", " = @p") & lstParam.Count
                        lstParam.Add(fnc条件値(j, mtxtF(j).Text))
                    End If
                End If
            Next j
            ' PostgreSQL requires the ORDER BY to start with the DISTINCT ON columns. zdate DESC
            ' decides which row each group keeps.
            strSQL &= " ORDER BY z.tenpo, z.syohn, z.zdate DESC"

            ' The result goes into the shared gdtbMain, which mFrmRptPrint also prints from.
            gdtbMain = gobjCommDB.pfcDB_Select(strSQL, lstParam.ToArray)

            frm = New FrmMK2413_問合せ
            ' ShowDialog blocks until the inquiry form closes, and the form is then disposed.
            frm.ShowDialog()
            frm.Dispose()
        End Sub

        '名称のマスタ　店舗、部門、メーカー、カラー、サイズ
        Private Function fncマスタ(ByVal intKey As Integer) As String
            Select Case intKey
                Case 1 : Return "tenpo"
                Case 6 : Return "bumon"
                Case 8 : Return "maker"
                Case 17 : Return "color"
                Case 18 : Return "size"
            End Select
            Return ""
        End Function

        '条件の項目　店舗、日付、部門、メーカー、商品、品番、カラー、サイズ
        Private Function fncSQL項目(ByVal intKey As Integer) As String
            Select Case intKey
                Case 1 : Return "z.tenpo"
                Case 2 : Return "z.zdate"
                Case 6 : Return "s.bumon"
                Case 8 : Return "s.maker"
                Case 9 : Return "z.syohn"
                Case 16 : Return "s.hinban"
                Case 17 : Return "s.colono"
                Case 18 : Return "s.sizeno"
            End Select
            Return ""
        End Function

        '条件の値　日付、品番（文字）、その他（数値）
        Private Function fnc条件値(ByVal intKey As Integer, ByVal strText As String) As Object
            Select Case intKey
                ' The date is converted with CDate, the product number (key 16) stays text, and
                ' everything else becomes a Long via Val. For example, "12ab" gives 12.
                Case 2 : Return CDate(strText)
                Case 16 : Return strText
            End Select
            Return CLng(Val(strText))
        End Function

    End Class

End Namespace
