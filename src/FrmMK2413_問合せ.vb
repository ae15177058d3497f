''' <summary>
''' Shows the rows of the global table gdtbMain in a grid, with the conditions they were selected
''' by, and offers display, immediate print, PDF and CSV output. On Load it copies the store, the
''' date and up to six extra range conditions from the shared print-range form gFrmプリント範囲 into its
''' own labels and boxes. On Shown it sets up the header and function panels, names the grid columns
''' from gudt帳票ヘッダー項目Data and binds gdtbMain through sub処理開始. F1 to F12 presses go to
''' CntFP.cntFkey_Down_Chk, and the panel's cntFkey_Down event reaches CntFP_cntFkey_Down, which
''' closes the form, opens mFrmRptPrint after setting gintPrintType, asks for a PDF target first, or
''' runs the CSV chain. The CSV chain writes a heading line, then a title row, then one line per
''' table row, and stops at the first failed write, so the title and data rows must keep the same
''' column order and count.
''' </summary>
Public Class FrmMK2413_問合せ
    Public gstrTitleName As String           '帳票タイトル
    Public gintIni週開始曜日 As Integer      '初期値
    Public mint期首 As Integer                '期首月
    Public mint締日 As Integer
    Public mintPType As Integer               '型種別 （１型か ８６型＝１）
    '=========================================================================================
    ' 処理名称：Frmプリント範囲_Out
    ' 処理説明：プリント範囲フォームの表示領域をアクティブにする
    ' 引数　　：RETURN  0
    '=========================================================================================
    Public Event Frmプリント範囲_Out(ByVal e As Integer)

    ''' <summary>
    ''' Holds 25 flags indexed 0 to 24. Shown copies slots 1 to 24 from CntFP.mcntFPintF_FUNC after
    ''' every button is configured, so each slot mirrors that key's final enabled flag, and slot 0
    ''' stays False.
    ''' </summary>
    Private Fkey(24) As Boolean
    Private mobj共通日付 As New cls共通.mCls日付管理
    Private mobj4OUT5IN As New cls共通.mcls4Out5in
    Private mdtmS_Date As Date
    Private mdtmE_Date As Date
    Private mintS_E_DateSa As Integer
    Private mint開始場所 As Integer
    Private mint終了場所 As Integer

    'ファンクションキー番号
    Private Const C_F終了 As Integer = 1
    Private Const C_F中止 As Integer = 3
    Private Const C_F印刷 As Integer = 5
    Private Const C_F即印刷 As Integer = 6
    Private Const C_FＰＤＦ As Integer = 7
    ''' <summary>
    ''' Key numbers 1 to 12 match the value KeyDown passes on (F1 is 1, F12 is 12). Shown configures
    ''' buttons 1, 5, 6, 7 and 8 but not C_F中止 or C_F実行, and the CSV key is used as the bare number
    ''' 8.
    ''' </summary>
    Private Const C_F実行 As Integer = 12
    Private Const C_Pメーカー売上 As Integer = 1
    Private Const C_P商品売上 As Integer = 1


    Private Sub FrmMK2413_問合せ_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Copies the selection held on the print-range form into this form's fields, so it relies on
    ''' gFrmプリント範囲 being set before this form loads.
    ''' </summary>
    Private Sub FrmMK2413_問合せ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim pfrm As Frmプリント範囲.mFrmプリント範囲
        Dim i As Integer
        Dim j As Integer

        pfrm = gFrmプリント範囲
        '範囲Form戻し
        lblTenpo.Text = Replace(pfrm.lbl店舗.Text, "*", "")
        ' The From store code and its name are copied unchanged, while the store heading just
        ' above has every asterisk stripped.
        txtTenpo_F.Text = pfrm.txt店舗From.Text
        lblTenpo_FNm.Text = pfrm.lbl店舗NmFrom.Text
        ' When the print-range form hides its To store box, this form hides its own To box, To
        ' name label and Label1 to match; otherwise the To code and name are copied.
        If pfrm.txt店舗To.Visible = False Then
            Me.txtTEnpo_T.Visible = False
            Me.lblTenpo_TNm.Visible = False
            Me.Label1.Visible = False
        Else
            txtTEnpo_T.Text = pfrm.txt店舗To.Text
            lblTenpo_TNm.Text = pfrm.lbl店舗NmTo.Text
        End If
        ' Only the From date text is copied; no To date field is filled on this form.
        lblDate.Text = Replace(pfrm.lbl日付.Text, "*", "")

        txtDate_F.Text = pfrm.txt日付From.Text

        '項目表示
        For i = 3 To 8
            ' For each display row 3 to 8, scans entries 4 to 26 for the first one whose mintIndex
            ' equals the row number and shows that entry's mintKey item there; e.g. if entry 9 has
            ' mintIndex 3 and mintKey 7, row 3 shows the 仕入先 range.
            For j = 4 To 26
                If pfrm.gudt項目Data(j).mintIndex = i Then
                    Call Sub検索項目表示(i, pfrm.gudt項目Data(j).mintKey)
                    ' The jump leaves the inner loop after the first match, so a later entry with
                    ' the same mintIndex is ignored, and a row with no matching entry is left
                    ' untouched.
                    GoTo NextStep
                End If
            Next
NextStep:
        Next

        ' Only clears this local reference; the form held by gFrmプリント範囲 is not affected.
        pfrm = Nothing

    End Sub

    ''' <summary>
    ''' Fills one condition row: intPos picks which of the six control sets (rows 3 to 8) to use,
    ''' and intXml picks the gudt項目Data entry and the print-range controls to read. The locals start
    ''' as row 3, so an intPos outside 3 to 8 writes into row 3.
    ''' </summary>
    Private Sub Sub検索項目表示(ByVal intPos As Integer, ByVal intXml As Integer)

        Dim lblL As Label = lbl3
        Dim lblF As Label = lbl3_F
        Dim lblT As Label = lbl3_T
        Dim txtF As NnsTextBox.NnsTextBox = txt3_F
        Dim lbl As Label = lbl3_kara
        Dim txtT As NnsTextBox.NnsTextBox = txt3_T
        Dim pfrm As Frmプリント範囲.mFrmプリント範囲

        Select Case intPos
            Case 3
                lblL = lbl3
                lblF = lbl3_F
                txtF = txt3_F
                lbl = lbl3_kara
                lblT = lbl3_T
                txtT = txt3_T
            Case 4
                lblL = lbl4
                lblF = lbl4_F
                txtF = txt4_F
                lbl = lbl4_kara
                lblT = lbl4_T
                txtT = txt4_T
            Case 5
                lblL = lbl5
                lblF = lbl5_F
                txtF = txt5_F
                lbl = lbl5_kara
                lblT = lbl5_T
                txtT = txt5_T
            Case 6
                lblL = lbl6
                lblF = lbl6_F
                txtF = txt6_F
                lbl = lbl6_kara
                lblT = lbl6_T
                txtT = txt6_T
            Case 7
                lblL = lbl7
                lblF = lbl7_F
                txtF = txt7_F
                lbl = lbl7_kara
                lblT = lbl7_T
                txtT = txt7_T
            Case 8
                lblL = lbl8
                lblF = lbl8_F
                txtF = txt8_F
                lbl = lbl8_kara
                lblT = lbl8_T
                txtT = txt8_T
        End Select
        pfrm = gFrmプリント範囲

        '項目数タイトル表示
        lblL.Visible = True
        txtF.Visible = True
        lblF.Visible = True
        '項目が範囲の場合
        If pfrm.gudt項目Data(intXml).mintToTxtFlag = 1 Then
            ' The caption, From box and From name were made visible above for every item; the
            ' separator, To name and To box appear only when the item is flagged as a range
            ' (mintToTxtFlag = 1).
            lbl.Visible = True
            lblT.Visible = True
            txtT.Visible = True
        End If

        '項目のサイズ及び配置
        If intXml = 3 Or intXml = 20 Or intXml = 21 Or intXml = 22 Or intXml = 23 Or intXml = 24 Then
            '集計単位、月.日付
            lblF.Visible = False
            ' This layout block runs after the range check, so for the listed items it hides the
            ' name labels even if they were just shown. Items 3 and 20 to 24 are centred, 16, 25
            ' and 26 left-aligned, and 9 to 11, 13 and 14 right-aligned, all at width 100.
            lblT.Visible = False
            txtF.Width = 100
            txtT.Width = 100
            txtF.TextAlign = HorizontalAlignment.Center
            txtT.TextAlign = HorizontalAlignment.Center
        ElseIf intXml = 16 Or intXml = 25 Or intXml = 26 Then
            '品番、色コード、サイズＣＯＤＥ
            lblF.Visible = False
            lblT.Visible = False
            txtF.Width = 100
            txtT.Width = 100
            txtF.TextAlign = HorizontalAlignment.Left
            txtT.TextAlign = HorizontalAlignment.Left
        ElseIf intXml = 9 Or intXml = 10 Or intXml = 11 Or intXml = 13 Or intXml = 14 Then
            '商品、得意先、担当者、委託区分、レポート
            lblF.Visible = False
            lblT.Visible = False
            txtF.Width = 100
            txtT.Width = 100
            txtF.TextAlign = HorizontalAlignment.Right
            txtT.TextAlign = HorizontalAlignment.Right
        End If

        'データ表示
        '項目名
        lblL.Text = Replace(Replace(pfrm.gudt項目Data(intXml).mstrName, "*", " "), " ", "")
        ' Each case copies the From and To texts of the matching print-range controls. Only items
        ' 4 to 8, 12, 15 and 17 to 19 also copy name labels, and item 3 has no case here, so its
        ' boxes keep whatever text they had.
        Select Case intXml
            Case 4  '大分類
                txtF.Text = pfrm.txt大分類From.Text
                txtT.Text = pfrm.txt大分類To.Text
                lblF.Text = pfrm.lbl大分類NmFrom.Text
                lblT.Text = pfrm.lbl大分類NmTo.Text
            Case 5  '分類
                txtF.Text = pfrm.txt分類From.Text
                txtT.Text = pfrm.txt分類To.Text
                lblF.Text = pfrm.lbl分類NmFrom.Text
                lblT.Text = pfrm.lbl分類NmTo.Text
            Case 6  '部門
                txtF.Text = pfrm.txt部門From.Text
                txtT.Text = pfrm.txt部門To.Text
                lblF.Text = pfrm.lbl部門NmFrom.Text
                lblT.Text = pfrm.lbl部門NmTo.Text
            Case 7  '仕入先
                txtF.Text = pfrm.txt仕入先From.Text
                txtT.Text = pfrm.txt仕入先To.Text
                lblF.Text = pfrm.lbl仕入先NmFrom.Text
                lblT.Text = pfrm.lbl仕入先NmTo.Text
            Case 8  'メーカー
                txtF.Text = pfrm.txtメーカーFrom.Text
                txtT.Text = pfrm.txtメーカーTo.Text
                lblF.Text = pfrm.lblメーカーNmFrom.Text
                lblT.Text = pfrm.lblメーカーNmTo.Text
            Case 9  '商品
                txtF.Text = pfrm.txt商品From.Text
                txtT.Text = pfrm.txt商品To.Text
            Case 10  '得意先
                txtF.Text = pfrm.txt得意先From.Text
                txtT.Text = pfrm.txt得意先To.Text
            Case 11  '担当者
                txtF.Text = pfrm.txt担当者From.Text
                txtT.Text = pfrm.txt担当者To.Text
            Case 12  'クラス
                txtF.Text = pfrm.txtクラスFrom.Text
                txtT.Text = pfrm.txtクラスTo.Text
                lblF.Text = pfrm.lblクラスNmFrom.Text
                lblT.Text = pfrm.lblクラスNmTo.Text
            Case 13  '委託
                txtF.Text = pfrm.txt委託From.Text
                txtT.Text = pfrm.txt委託To.Text
            Case 14  'レポート
                txtF.Text = pfrm.txtレポートFrom.Text
                txtT.Text = pfrm.txtレポートTo.Text
            Case 15  'レジ
                txtF.Text = pfrm.txtレジFrom.Text
                txtT.Text = pfrm.txtレジTo.Text
                lblF.Text = pfrm.lblレジNmFrom.Text
                lblT.Text = pfrm.lblレジNmTo.Text
            Case 16  '品番
                txtF.Text = pfrm.txt品番From.Text
                txtT.Text = pfrm.txt品番to.Text
            Case 17  'カラー
                txtF.Text = pfrm.txtカラーFrom.Text
                txtT.Text = pfrm.txtカラーTo.Text
                lblF.Text = pfrm.lblカラーNmFrom.Text
                lblT.Text = pfrm.lblカラーNmTo.Text
            Case 18  'サイズ
                txtF.Text = pfrm.txtサイズFrom.Text
                txtT.Text = pfrm.txtサイズTo.Text
                lblF.Text = pfrm.lblサイズNmFrom.Text
                lblT.Text = pfrm.lblサイズNmTo.Text
            Case 19  '季節
                txtF.Text = pfrm.txt季節From.Text
                txtT.Text = pfrm.txt季節To.Text
                lblF.Text = pfrm.lbl季節NmFrom.Text
                lblT.Text = pfrm.lbl季節NmTo.Text
            Case 20  '年月日
                txtF.Text = pfrm.txt年月日From.Text
                txtT.Text = pfrm.txt年月日To.Text
            Case 21  '年月日
                txtF.Text = pfrm.txt年月日２From.Text
                txtT.Text = pfrm.txt年月日２To.Text
            Case 22  '年月日
                txtF.Text = pfrm.txt年月日３From.Text
                txtT.Text = pfrm.txt年月日３To.Text
            Case 23  '年月日
                txtF.Text = pfrm.txt年月日４From.Text
                txtT.Text = pfrm.txt年月日４To.Text
            Case 24  '年月日
                txtF.Text = pfrm.txt年月日５From.Text
                txtT.Text = pfrm.txt年月日５To.Text
            Case 25  'カラー名称
                txtF.Text = pfrm.txtカラー名称From.Text
                txtT.Text = pfrm.txtカラー名称To.Text
            Case 26  'サイズ名称
                txtF.Text = pfrm.txtサイズ名称From.Text
                txtT.Text = pfrm.txtサイズ名称To.Text
        End Select

        pfrm = Nothing

    End Sub

    Private Sub FrmMK2413_問合せ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim i As Integer


        '画面Ｆｍｒ初期処理
        CntHP.mcntHP_Init()
        ' Both panels are initialised before their name, flag and colour arrays are filled, and
        ' each is drawn by its own display call (mcntHP_Disp, cntsubFP_Disp) only after those
        ' arrays are set.
        CntFP.mcntFP_Init()


        '=========================================================================================
        '   初期処理
        '=========================================================================================
        Dim mfrmFrmPrint As Frmプリント範囲.mFrmプリント範囲 = gFrmプリント範囲
        Me.Text = mfrmFrmPrint.Text

        '-----------------------------------------------
        '   ヘッダ設定
        '-----------------------------------------------
        CntHP.mcntHP_NAME(0) = gFrmプリント範囲.CntHP.mcntHP_NAME(0)
        ' Slots 0, 1, 4, 6 and 8 come from the print-range form's header, so title, store,
        ' terminal and operator match the screen that opened this one; slot 2 is gstrVER and slots
        ' 3, 5 and 7 are fixed captions.
        CntHP.mcntHP_NAME(1) = mfrmFrmPrint.CntHP.mcntHP_NAME(1)    '"商品集計表"
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = mfrmFrmPrint.CntHP.mcntHP_NAME(4)     '"表示元店舗"
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = mfrmFrmPrint.CntHP.mcntHP_NAME(6)    '"表示元端末番号"
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = mfrmFrmPrint.CntHP.mcntHP_NAME(8)    '"担当者"
        CntHP.mcntHP_Disp()
        mfrmFrmPrint = Nothing

        '-----------------------------------------------
        '　ファンクションボタン ラベル名称
        '-----------------------------------------------
        CntFP.mcntFPintF_FUNC(0) = True

        '戻るボタン
        CntFP.mcntFPintF_FUNC(C_F終了) = True
        ' Each button is set through five parallel arrays indexed by key number: enabled flag, key
        ' caption, button caption, back colour and fore colour.
        CntFP.mcntFPstrL_NAME(C_F終了) = "F1"
        CntFP.mcntFPstrB_NAME(C_F終了) = "戻る"
        CntFP.mcntFPcolBColor(C_F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(C_F終了) = Color.Black

        '表示ボタン
        CntFP.mcntFPintF_FUNC(C_F印刷) = True
        CntFP.mcntFPstrL_NAME(C_F印刷) = "F5"
        CntFP.mcntFPstrB_NAME(C_F印刷) = "表示"
        CntFP.mcntFPcolBColor(C_F印刷) = gcolB表示
        CntFP.mcntFPcolFColor(C_F印刷) = gcolF表示

        '即印字ボタン
        CntFP.mcntFPintF_FUNC(C_F即印刷) = True
        CntFP.mcntFPstrL_NAME(C_F即印刷) = "F6"
        CntFP.mcntFPstrB_NAME(C_F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(C_F即印刷) = gcolB即印字
        CntFP.mcntFPcolFColor(C_F即印刷) = gcolF即印字

        'ＰＤＦボタン
        CntFP.mcntFPintF_FUNC(C_FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(C_FＰＤＦ) = "F7"
        CntFP.mcntFPstrB_NAME(C_FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(C_FＰＤＦ) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(C_FＰＤＦ) = gcolFＰＤＦ

        'ＣＳＶボタン
        CntFP.mcntFPintF_FUNC(8) = True
        CntFP.mcntFPstrL_NAME(8) = "F8"
        CntFP.mcntFPstrB_NAME(8) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(8) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(8) = gcolFＣＳＶ

        ' Runs after all buttons are configured, so each Fkey slot holds the final flag;
        ' cntsubFP_Disp(1) then draws the panel.
        For i = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next i
        CntFP.cntsubFP_Disp(1)

        Dim intCnt As Integer

        ' Heading names Nm1 to Nm10 go in order to TENPO, TNAME, SYOHN, SNAME, BUMON, KOSU, DKIN,
        ' UKIN, TKOSU and HKOSU.
        intCnt = 4
        ' Grid headers come from entry 4 of gudt帳票ヘッダー項目Data, while the CSV title row uses entry
        ' 1. Changing a heading may need both entries. The column Tenpo is named "TENPO", because
        ' Mono's lookup by column name does not ignore case.
        dgvMK2413.Columns("TENPO").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm1
        dgvMK2413.Columns("TNAME").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm2
        dgvMK2413.Columns("SYOHN").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm3
        dgvMK2413.Columns("SNAME").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm4
        dgvMK2413.Columns("BUMON").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm5
        dgvMK2413.Columns("KOSU").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm6
        dgvMK2413.Columns("DKIN").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm7
        dgvMK2413.Columns("UKIN").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm8
        dgvMK2413.Columns("TKOSU").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm9
        dgvMK2413.Columns("HKOSU").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm10
        ' VB string comparison treats Nothing and an empty string as equal, so the fixed heading
        ' is used when Nm11 is missing or blank.
        If gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm11 = Nothing Then
            dgvMK2413.Columns("HINCOSI").HeaderText = "品番･カラー･サイズ"   '専門店
        Else
            dgvMK2413.Columns("HINCOSI").HeaderText = gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm11   '専門店
        End If

        ' Only in 専門店 mode (gintSENMON = 1) is the HINCOSI column shown and the other columns
        ' narrowed, e.g. SNAME to 188 and DKIN and UKIN to 55 each.
        If gintSENMON = 1 Then
            dgvMK2413.Columns("HINCOSI").Visible = True
            dgvMK2413.Columns("SNAME").Width = 188
            dgvMK2413.Columns("BUMON").Width = 41
            dgvMK2413.Columns("KOSU").Width = 54
            dgvMK2413.Columns("DKIN").Width = 55
            dgvMK2413.Columns("UKIN").Width = 55
            ' DKEI and UKEI are resized only when the grid contains them, since a lookup by a
            ' missing name yields no column to set. The grid is bound only after all headings and
            ' widths are in place.
            If dgvMK2413.Columns.Contains("DKEI") Then dgvMK2413.Columns("DKEI").Width = 70
            If dgvMK2413.Columns.Contains("UKEI") Then dgvMK2413.Columns("UKEI").Width = 70
        End If

        '=========================================================================================
        '   開始処理
        '=========================================================================================
        Call sub処理開始()

        '========================================================================================
        '   後　処理
        '========================================================================================
        dgvMK2413.Focus()

    End Sub

    '=========================================================================================
    ' 処理説明：ファンクションキー押下時の処理
    '=========================================================================================
    Private Sub FrmMK2413_問合せ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

        ' Keys.F1 to Keys.F12 have the values 112 to 123, so subtracting 111 gives key numbers 1
        ' to 12, e.g. F5 (116) becomes 5, matching C_F印刷; other keys are ignored.
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        End If

    End Sub

    '   1:戻る
    '   5:印刷
    '   6:即印字
    '   7:ＰＤＦ
    '   8:ＣＳＶ
    '==============================================================================
    '   処理説明    ファンクションボタン押下時の処理
    '==============================================================================
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        ' A report form is created on each call before the key is examined; it is shown modally
        ' and disposed only in the display, immediate-print and successful PDF cases.
        Dim pFrm As New mFrmRptPrint

        Select Case e
            Case C_F終了      '終了
                Me.Close()

            Case C_F印刷     '印刷
                ' gintPrintType is set before ShowDialog so the report form opens with it in
                ' place: 1 for F5 (表示), 2 for F6 (即印字) and 3 for F7 (PDF).
                gintPrintType = 1
                pFrm.ShowDialog()
                pFrm.Dispose()
                pFrm = Nothing

            Case C_F即印刷  '即印字
                gintPrintType = 2
                pFrm.ShowDialog()
                pFrm.Dispose()
                pFrm = Nothing

            Case C_FＰＤＦ  'PDF作成処理
                Dim intPDFRet As Integer
                intPDFRet = subPDFFile_Out()
                ' subPDFFile_Out returns the dialog status, and only 0 goes on to open the report
                ' form with type 3; cancel and errors leave their message on the panel and nothing
                ' more happens.
                If intPDFRet = 0 Then
                    gintPrintType = 3
                    pFrm.ShowDialog()
                    pFrm.Dispose()
                    pFrm = Nothing
                End If

            ' The CSV case does not use the report form; it writes the file straight from
            ' gdtbMain.
            Case 8  'CSV作成処理
                Call subＣＳＶ書出処理()

            Case Else

        End Select

        e = 0
    End Sub

    '=========================================================================================
    ' 処理名称：sub処理開始
    ' 処理説明：一覧にデータを表示する
    '=========================================================================================
    Private Sub sub処理開始()

        ' Binds the grid to the global gdtbMain as it stands; nothing is queried here, so the rows
        ' must already be loaded before this form is shown.
        dgvMK2413.DataSource = gdtbMain
        '19行以上　幅　972
        If gdtbMain.Rows.Count > 18 Then
            ' Exactly 18 rows still gets 954; the 18-pixel wider grid starts at 19 rows.
            dgvMK2413.Width = 972
        Else
            dgvMK2413.Width = 954
        End If
    End Sub

    Private Sub dgvMK2413_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMK2413.CellContentClick

    End Sub

    '=========================================================================================
    ' 処理名称：ＣＳＶ書出し処理
    ' 　　　  　初期処理及び呼出し処理
    '=========================================================================================
    Private Sub subＣＳＶ書出処理()

        ' Runs the whole CSV export: shows the in-progress message, fills the dialog settings on
        ' gobjCommDB, calls pfcCSV_Write_Main, then on status 0 writes the heading, title and data
        ' rows in that order.
        Dim intRtn As Integer

        'ステータス表示
        With gobjCommDB
            ' Each message is shown only if FncGET_MSG finds that message number; otherwise the
            ' panel keeps its previous text but is still redrawn.
            If .FncGET_MSG(26, 26) = True Then
                CntFP.mcntFPstrMsg = .mstrMsg_1   '"ＣＳＶデータ書出し中"
            End If
        End With

        Call CntFP.cntsubFP_Disp(5)

        'ヘッダータイトル
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＣＳＶ書出し"

        ' 保存ディレクトリ有の場合
        If gintIniCSV_WRITE_Last = 1 Then
            ' When gintIniCSV_WRITE_Last is 1 the dialog starts in the folder of the last
            ' successful export, otherwise in the configured folder.
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If

        ' The dialog title and file name both strip full-width and half-width spaces from
        ' gHeaderTitle, e.g. a title "商品 集計表" with gstrPGMID "P1" gives "商品集計表_P1.csv".
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_" & gstrPGMID & ".csv"

        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"

        ' pfcCSV_Write_Main is called with these settings and leaves its outcome in
        ' mintCSV_Write_Status, read right after: 0 proceeds, 1 is handled as cancel, 2 as a write
        ' error and any other value as a dialog error.
        gobjCommDB.pfcCSV_Write_Main()

        intRtn = gobjCommDB.mintCSV_Write_Status
        Select Case intRtn
            Case 0
                'パスが存在した場合

                ' 書き込みファイルオープン
                If (fncCSV_Write_Head() = True) Then
                    ' Data rows are written only after the heading and title succeed; a failure in
                    ' either shows its own message box and skips the completion message.
                    If (fncCSV_Write_Item() = True) Then
                        ' ＣＳＶファイル書出し完了メッセージ（MSGNO=27)を表示後終了
                        With gobjCommDB
                            If .FncGET_MSG(27, 27) = True Then
                                CntFP.mcntFPstrMsg = .mstrMsg_1   '"ＣＳＶファイル書出し完了"
                            End If
                        End With
                        ' The chosen folder is kept in gstrIniCSV_WRITE_PATHLast only after every
                        ' row was written, so a failed or cancelled export does not change where
                        ' the next dialog starts.
                        Call CntFP.cntsubFP_Disp(5)

                        '---------------------------------
                        ' 保存ディレクトリ有の場合
                        '保存ディレクトリを残す
                        gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path
                    End If
                End If

            ' On status 1 nothing is written and the folder is not remembered.
            Case 1
                With gobjCommDB
                    ' ＣＳＶファイル書出し中止メッセージ（MSGNO=21)を表示
                    If .FncGET_MSG(21, 21) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1   '"ＣＳＶファイル書出し中止"
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
            Case 2
                With gobjCommDB
                    ' ＣＳＶファイル書込みエラーメッセージ（MSGNO=22)を表示
                    If .FncGET_MSG(22, 22) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1   '"ＣＳＶファイル書込みエラー"
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
            Case Else
                With gobjCommDB
                    ' ダイアログエラーメッセージ（MSGNO=20)を表示
                    If .FncGET_MSG(20, 20) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1  '"ダイアログエラー"
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
        End Select

    End Sub

    '=========================================================================================
    ' 処理名称：CSVヘッダー書き込み処理
    ' 処理説明：
    '=========================================================================================
    Private Function fncCSV_Write_Head() As Boolean

        Dim strWrite_Header As String

        ' The heading is the cleaned title followed by the program id in brackets, e.g.
        ' "商品集計表(P1)", ending with vbCrLf.
        strWrite_Header = _
          Replace(Replace(gHeaderTitle, "　", ""), " ", "") & _
          "(" & gstrPGMID & ")" & vbCrLf

        ' パスがあった場合
        ' ファイル書き込み
        If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, strWrite_Header) = True) Then
            ' The heading is the only write in this chain that passes False as the second argument
            ' to pfcCSV_Write_Item; title and data rows pass True. The title row is written only
            ' if the heading write succeeded.
            If (fncCSV_Write_Title() = True) Then               'CSVテーブルタイトル書き込み

                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else
            ' On failure the dialog error text appears in a message box rather than on the panel,
            ' and False makes subＣＳＶ書出処理 skip the data rows.
            With gobjCommDB
                ' ダイアログエラーメッセージ（MSGNO=20)を表示
                If .FncGET_MSG(20, 20) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Head = False
        End If
    End Function

    '=========================================================================================
    ' 　処理名称：fncCSV_Write_Title
    ' 　処理説明：CSVタイトル行書き込み処理
    '=========================================================================================
    Private Function fncCSV_Write_Title() As Boolean
        Dim strWrite_Title As String   'CSVファイルへの書き込みデータ
        Dim intCnt As Integer
        strWrite_Title = ""

        intCnt = 1

        ' The row has 6 leading columns, 7 more in 専門店 mode and 5 trailing ones, in the positions
        ' fncCSV_Write_Item writes its values. Every title ends with a comma, so the line ends
        ' with a trailing comma as each data line does.
        strWrite_Title = strWrite_Title & "店舗" & ","             '店舗
        strWrite_Title = strWrite_Title & "店舗名称" & ","             '店舗名称

        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm1 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm2 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm8 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm9 & ","

        If gintSENMON = 1 Then
            ' The choice rests on Nm10 alone: when it is missing or blank seven fixed captions are
            ' used; otherwise Nm10 to Nm13 are trimmed, and Nm10, Nm12 and Nm13 each give a second
            ' caption with 名称 appended.
            If gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm10 = Nothing Then
                strWrite_Title = strWrite_Title & "ブランド" & ","             'メーカー
                strWrite_Title = strWrite_Title & "ブランド名称" & ","             'メーカー
                strWrite_Title = strWrite_Title & "品番" & ","             '品番
                strWrite_Title = strWrite_Title & "カラー" & ","             'カラー
                strWrite_Title = strWrite_Title & "カラー名称" & ","             'カラー

                strWrite_Title = strWrite_Title & "サイズ" & ","             'サイズ
                strWrite_Title = strWrite_Title & "サイズ名称" & ","             'サイズ
            Else
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm10.Trim & ","             'メーカー
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm10.Trim & "名称" & ","             'メーカー
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm11.Trim & ","             '品番
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm12.Trim & ","             'カラー
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm12.Trim & "名称" & ","             'カラー
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm13.Trim & ","             'サイズ
                strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm13.Trim & "名称" & ","             'サイズ
            End If
        End If

        ' These five titles occupy the same positions as DKIN, UKIN, KOSU, TKOSU and HKOSU at the
        ' end of each data line.
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm3 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm4 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm5 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm6 & ","
        strWrite_Title = strWrite_Title & gudt帳票ヘッダー項目Data(intCnt).mstrHeaderNm7 & ","

        ' パスがあった場合
        ' ファイル書き込み
        If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strWrite_Title) = True) Then
            fncCSV_Write_Title = True
        Else
            'ダイアログエラーメッセージ（MSGNO=20)を表示している。
            With gobjCommDB
                If .FncGET_MSG(20, 20) = True Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Title = False
        End If
    End Function

    '=========================================================================================
    ' 　処理名称：fncCSV_Write_Item
    ' 　処理説明：CSVデータ行書き込み処理
    '=========================================================================================
    Private Function fncCSV_Write_Item() As Boolean        'ＣＳＶデータ書き込み
        ' Writes one line per row of gdtbMain in table order and returns False at the first failed
        ' write.
        Dim drwGamen As DataRow
        Dim lngCnt_Rec As Integer           '処理中レコード数			
        Dim lngROW As Integer

        Dim strWrite_Item As String           'ファイルへのデータ

        lngCnt_Rec = gdtbMain.Rows.Count()

        ' The progress maximum is the last row index, so 5 rows run 0 to 4; an empty table gives
        ' -1, the loop body never runs, and only heading and title are written.
        CntFP.mcntFPintPbar(0) = lngCnt_Rec - 1     '全レコード数セット
        CntFP.mcntFPintPbar(1) = 0

        ' Starts as True so an empty table or a complete run counts as success; only a failed
        ' write sets it to False.
        fncCSV_Write_Item = True

        For lngROW = 0 To lngCnt_Rec - 1

            CntFP.mcntFPintPbar(1) = lngROW
            Call CntFP.cntsubFP_Disp(6)

            drwGamen = gdtbMain.Rows(lngROW)
            strWrite_Item = ""


            'CSVデータ書き出し
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("TENPO"), Integer), "#0") & ","      '店舗
            ' Codes are cast and formatted with "#0", which prints at least one digit and no
            ' grouping, e.g. 0 gives "0" and 1234 gives "1234"; the name columns are written as
            ' they are.
            strWrite_Item = strWrite_Item & (drwGamen("TNAME")) & ","      '店舗名称
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("SYOHN"), Long), "#0") & ","      '商品
            strWrite_Item = strWrite_Item & (drwGamen("SNAME")) & ","      '商品名称
            ' BUMON fills two columns: its number, then the name gFnc部門名称取得 returns for the same
            ' value.
            strWrite_Item = strWrite_Item & Format((drwGamen("BUMON")), "####0") & ","      '部門
            strWrite_Item = strWrite_Item & gFnc部門名称取得(CType(drwGamen("BUMON"), Integer)) & ","      '部門名称
            ' The seven product-detail fields from fncCSV_HINCOSI_GET already end with a comma, so
            ' no separator is added here.
            If gintSENMON = 1 Then
                strWrite_Item = strWrite_Item & fncCSV_HINCOSI_GET(CType(drwGamen("TENPO"), Integer), CType(drwGamen("SYOHN"), Long))
            End If
            ' Amounts and counts are cast to Integer before formatting, so a fractional value in
            ' these columns is rounded by CType.
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("DKIN"), Integer), "#0") & ","      '原価
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("UKIN"), Integer), "#0") & ","      '売価
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("KOSU"), Integer), "#0") & ","      '在庫数
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("TKOSU"), Integer), "#0") & ","      '取置在庫
            strWrite_Item = strWrite_Item & Format(CType(drwGamen("HKOSU"), Integer), "#0") & ","      '返品在庫

            ' ファイル書き込み
            If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strWrite_Item) = True) Then

            Else
                With gobjCommDB
                    ' ダイアログエラーメッセージ（MSGNO=20)を表示
                    If .FncGET_MSG(20, 20) = True Then
                        MsgBox(.mstrMsg_1)          '"ダイアログエラー"
                    End If
                End With
                ' Exit For stops at the first failed line; later rows are not attempted and the
                ' caller skips the completion message.
                fncCSV_Write_Item = False
                Exit For
            End If
        Next

    End Function
    ''' <summary>
    ''' Maps a rank of 3, 2, 1 or 0 to A, B, C or Z when intType is 1 and to the lower-case letters
    ''' otherwise; any other rank gives an empty string, e.g. (1, 2) gives "B" and (0, 0) gives "z".
    ''' </summary>
    Private Function FncRANK_Nmae(ByVal intType As Integer, ByVal intRanku As Integer) As String
        Dim strTitle As String

        strTitle = ""
        '一覧のタイトル
        '型 ＝１
        If intType = 1 Then
            Select Case intRanku
                Case 3
                    strTitle = "A"
                Case 2
                    strTitle = "B"
                Case 1
                    strTitle = "C"
                Case 0
                    strTitle = "Z"
            End Select
        Else
            '型種別が違う場合
            Select Case intRanku
                Case 3
                    strTitle = "a"
                Case 2
                    strTitle = "b"
                Case 1
                    strTitle = "c"
                Case 0
                    strTitle = "z"
            End Select
        End If

        Return (strTitle)

    End Function

    '--------------------------------------------------------------------
    '処理概要　　：ＣＳＶデータ　専門店
    '--------------------------------------------------------------------
    Private Function fncCSV_HINCOSI_GET(ByVal intTenpo As Integer, ByVal lngJAN As Long) As String

        ' Builds the seven 専門店 fields for one product, each ending with a comma, so the caller
        ' appends the result directly; a failed lookup still yields seven empty fields (",,,,,,,")
        ' to keep the columns aligned.
        Dim strWrite_Item As String   'ファイルへのデータ

        strWrite_Item = ""

        ' A store code of 99999 is looked up as store 0.
        If intTenpo = 99999 Then
            intTenpo = 0
        End If

        With gobjSyohn

            ' The lookup key is company gintIni会社, the store and the product code, all placed in
            ' slot 0 of mudtSYOHN after sub商品_Clear_All is called.
            .sub商品_Clear_All()

            .mudtSYOHN(0).mintKAISYA = gintIni会社
            .mudtSYOHN(0).mintTENPO = intTenpo
            .mudtSYOHN(0).mlngCD = lngJAN
            If .fnc商品_get() = True Then

                ' FncMAKER_GET, FncHINBAN_GET, FncCOLOR_GET and FncSIZE_GET take no arguments and
                ' are called only after fnc商品_get succeeded.
                strWrite_Item = strWrite_Item & Format(.mudtSYOHN(0).mintMAKER, "#0") & ","     'メーカー
                strWrite_Item = strWrite_Item & FncMAKER_GET() & ","      'メーカー名称
                strWrite_Item = strWrite_Item & FncHINBAN_GET() & ","      '品番

                'カラー選択なしの場合
                If gintColor_Select = 0 Then
                    ' Colour and size numbers are written only when gintColor_Select or
                    ' gintSize_Select is 0; otherwise the field is left empty but its comma is
                    ' kept.
                    strWrite_Item = strWrite_Item & Format(.mudtSYOHN(0).mintCOLONO, "#0") & ","     '色
                Else
                    strWrite_Item = strWrite_Item & ","      'カラー
                End If
                ' Colour and size names get a leading half-width space, so a name X is written as
                ' " X".
                strWrite_Item = strWrite_Item & " " & FncCOLOR_GET() & ","     'カラー名称
                'サイズ選択なしの場合
                If gintSize_Select = 0 Then
                    strWrite_Item = strWrite_Item & Format(.mudtSYOHN(0).mintSIZENO, "#0") & ","     'サイズ
                Else
                    strWrite_Item = strWrite_Item & ","      'サイズ
                End If
                strWrite_Item = strWrite_Item & " " & FncSIZE_GET() & ","     'サイズ名称
            Else
                strWrite_Item = strWrite_Item & ",,,,,,,"
            End If
        End With
        fncCSV_HINCOSI_GET = strWrite_Item

    End Function

    '=========================================================================================
    ' 処理名称：subPDFFile_Out
    ' 　　　  　初期処理及び呼出し処理
    '=========================================================================================
    Private Function subPDFFile_Out() As Integer

        ' Uses the same dialog fields on gobjCommDB as the CSV export; this method only picks the
        ' PDF target and reports the outcome, and the caller opens the report form with type 3
        ' only when it returns 0.
        Dim intRtn As Integer

        'ヘッダータイトル
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＰＤＦ書出し"

        '保存場所
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        ' The PDF dialog starts in gstrIniPDF_PATH, with no last-used folder kept for PDFs, and
        ' the name is the cleaned title plus "_", gstrPGMID and ".PDF".
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_" & gstrPGMID & ".PDF"

        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"

        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"

        gobjCommDB.pfcCSV_Write_Main()

        intRtn = gobjCommDB.mintCSV_Write_Status

        Select Case intRtn
            Case 0
                'パスが存在した場合

                'ステータス表示
                With gobjCommDB
                    If .FncGET_MSG(29, 29) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1   '"ＰＤＦデータ書出し中"
                    End If
                End With
                Call CntFP.cntsubFP_Disp(5)

            ' Statuses 1, 2 and any other value show messages 24, 23 and 20; the status is
            ' returned unchanged, so any non-zero value stops the caller.
            Case 1
                With gobjCommDB
                    ' ＰＤＦファイル書出し中止メッセージ（MSGNO=24)を表示
                    If .FncGET_MSG(24, 24) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
            Case 2
                With gobjCommDB
                    ' 書込みエラーメッセージ（MSGNO=23)を表示
                    If .FncGET_MSG(23, 23) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
            Case Else
                With gobjCommDB
                    ' ダイアログエラーメッセージ（MSGNO=20)を表示
                    If .FncGET_MSG(20, 20) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1  '"ダイアログエラー"
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                End With
        End Select

        Return (intRtn)

    End Function

End Class
