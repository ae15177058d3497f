'=========================================================================================
' 処理名称：mFrmRptPrint
' 処理説明：一覧（gdtbMain）の印刷　gintPrintType 1:画面表示 2:即印字 3:ＰＤＦ
'           １つのページレイアウト（単位 1/100 インチ）を画面、プリンター、ＰＤＦに描く
'=========================================================================================
Public Class mFrmRptPrint
    Inherits PrintPreviewDialog

    ''' <summary>
    ''' Each page holds 40 detail rows, and this constant drives both the page count and each page's
    ''' row range.
    ''' </summary>
    Private Const C_行数 As Integer = 40                            '１ページの明細行数
    Private Const C_フォント As String = "IPAGothic"
    Private Const C_フォントFile As String = "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf"

    ''' <summary>
    ''' WithEvents connects BeginPrint and PrintPage to the handlers below.
    ''' </summary>
    Private WithEvents mdocPrint As New Printing.PrintDocument
    Private mintPage As Integer                                     '印刷中のページ
    ''' <summary>
    ''' These arrays, together with msngW, run in parallel by column index.
    ''' </summary>
    Private mstrCol(), mstrHead(), mstrFmt() As String              '列の項目、見出し、書式
    Private msngW() As Single                                       '列の幅

    ''' <summary>
    ''' Page drawing calls these delegates, so one layout can be drawn either by GDI+ or by
    ''' PdfSharp.
    ''' </summary>
    Private Delegate Sub dlg文字(ByVal strText As String, ByVal sngX As Single, ByVal sngY As Single, ByVal sngW As Single, ByVal blnRight As Boolean, ByVal sngSize As Single)
    Private Delegate Sub dlg線(ByVal sngX1 As Single, ByVal sngY1 As Single, ByVal sngX2 As Single, ByVal sngY2 As Single)

    Private Sub mFrmRptPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '一覧と同じ列、見出し（帳票ヘッダー項目 4）
        With gudt帳票ヘッダー項目Data(4)
            ' These names match the column aliases returned by the query in sub実行.
            mstrCol = {"TENPO", "TNAME", "BUMON", "SYOHN", "SNAME", "HINCOSI", "DKIN", "UKIN", "KOSU", "TKOSU", "HKOSU"}
            ' Headers follow the same order as mstrCol. VB treats an empty string as equal to
            ' Nothing, so an empty name 11 also falls back to the fixed text.
            mstrHead = {.mstrHeaderNm1, .mstrHeaderNm2, .mstrHeaderNm5, .mstrHeaderNm3, .mstrHeaderNm4,
                        IIf(.mstrHeaderNm11 = Nothing, "品番･カラー･サイズ", .mstrHeaderNm11),
                        .mstrHeaderNm7, .mstrHeaderNm8, .mstrHeaderNm6, .mstrHeaderNm9, .mstrHeaderNm10}
        End With
        ' A non-empty format also right-aligns both the column and its header.
        mstrFmt = {"####0", "", "#0", "#0", "", "", "#,##0", "#,##0", "#,##0", "#,##0", "#,##0"}
        If gintSENMON = 1 Then
            ' A width of 0 drops a column from both headers and rows. The widths add up to 1010,
            ' or 970 in the second layout, starting at X 40.
            msngW = {50, 110, 50, 110, 150, 190, 70, 70, 70, 70, 70}
        Else
            '専門店以外は品番･カラー･サイズなし
            msngW = {50, 110, 50, 110, 250, 0, 80, 80, 80, 80, 80}
        End If

        mdocPrint.DocumentName = gHeaderTitle
        'A4 横（Mono の印刷プレビューは Landscape を使わないため、横長の用紙にする）
        mdocPrint.DefaultPageSettings.PaperSize = New Printing.PaperSize("A4", 1169, 827)

        Select Case gintPrintType
            Case 1
                Me.Document = mdocPrint
                Me.ClientSize = New Size(1000, 720)
            Case 2
                ' StandardPrintController prints without showing a printing-status dialog.
                mdocPrint.PrintController = New Printing.StandardPrintController
                mdocPrint.Print()
            Case 3
                ' The PDF goes to the file name currently held in gobjCommDB.
                Call subPDF出力()
        End Select
    End Sub

    '即印字、ＰＤＦは出力済み：表示されたら終える（Load で終えると Mono では問合せがキーを受けなくなる）
    Private Sub mFrmRptPrint_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' For direct print and PDF the output is already finished during Load, so the dialog
        ' closes as soon as it appears.
        If gintPrintType <> 1 Then Me.DialogResult = DialogResult.OK
    End Sub

    '全ページ数
    Private Function fncページ数() As Integer
        ' For example, 81 rows gives ceiling(2.025) = 3 pages. With no rows there is still 1 page,
        ' showing only titles and headings.
        Return Math.Max(1, Math.Ceiling(gdtbMain.Rows.Count / C_行数))
    End Function

    '=========================================================================================
    ' 処理名称：subページ描画
    ' 処理説明：タイトル、印刷日、ページ、見出し、明細（C_行数 行）
    '=========================================================================================
    Private Sub subページ描画(ByVal intPage As Integer, ByVal fnc文字 As dlg文字, ByVal fnc線 As dlg線)
        ' All coordinates are in hundredths of an inch.
        Dim sngX As Single = 40
        Dim sngY As Single = 100
        Dim lngRow As Integer
        Dim objValue As Object
        Dim i As Integer

        fnc文字(gHeaderTitle, 40, 30, 600, False, 16)
        fnc文字("印刷日 " & Format(Now, "yyyy/MM/dd HH:mm"), 700, 50, 200, False, 9)
        fnc文字(intPage & " / " & fncページ数() & " 頁", 900, 50, 150, True, 9)

        For i = 0 To mstrCol.Length - 1
            If msngW(i) > 0 Then
                ' Each header gets its column's width minus 4 as a gap.
                fnc文字(mstrHead(i), sngX, 80, msngW(i) - 4, mstrFmt(i) <> "", 9)
                sngX += msngW(i)
            End If
        Next i
        ' After the header loop, sngX is the right edge of the last shown column.
        fnc線(40, 96, sngX, 96)

        ' The page shows rows (page-1)*40 up to page*40-1, capped at the row count. For example,
        ' page 2 covers rows 40 to 79.
        For lngRow = (intPage - 1) * C_行数 To Math.Min(gdtbMain.Rows.Count, intPage * C_行数) - 1
            sngX = 40
            For i = 0 To mstrCol.Length - 1
                If msngW(i) > 0 Then
                    objValue = gdtbMain.Rows(lngRow)(mstrCol(i))
                    ' A NULL cell is left blank instead of formatted.
                    If Not IsDBNull(objValue) Then
                        fnc文字(Format(objValue, mstrFmt(i)), sngX, sngY, msngW(i) - 4, mstrFmt(i) <> "", 9)
                    End If
                    sngX += msngW(i)
                End If
            Next i
            ' Rows are 16 apart, so 40 rows end at Y 740, inside the 827 page height.
            sngY += 16
        Next lngRow
        fnc線(40, sngY + 2, sngX, sngY + 2)
    End Sub

    Private Sub mdocPrint_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles mdocPrint.BeginPrint
        ' The page counter is reset at the start of every print run, so a repeated preview or
        ' print starts again at page 1.
        mintPage = 1
    End Sub

    '画面表示、プリンター
    Private Sub mdocPrint_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles mdocPrint.PrintPage
        Dim g As Graphics = e.Graphics

        If gintPrintType = 2 AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            'Mono のプリンターは文字をポイント単位で描くため、ポイント単位にして縮小する
            g.PageUnit = GraphicsUnit.Point
            ' 0.72 converts hundredths of an inch into points (72 per inch).
            g.ScaleTransform(0.72, 0.72)
        End If
        subページ描画(mintPage,
            Sub(strText, sngX, sngY, sngW, blnRight, sngSize)
                Using fnt As New Font(C_フォント, sngSize), fmt As New StringFormat
                    fmt.Alignment = IIf(blnRight, StringAlignment.Far, StringAlignment.Near)
                    fmt.FormatFlags = StringFormatFlags.NoWrap
                    ' The text box is twice the font size high, and NoWrap keeps long text on one
                    ' line.
                    g.DrawString(strText, fnt, Brushes.Black, New RectangleF(sngX, sngY, sngW, sngSize * 2), fmt)
                End Using
            End Sub,
            Sub(sngX1, sngY1, sngX2, sngY2) g.DrawLine(Pens.Black, sngX1, sngY1, sngX2, sngY2))
        mintPage += 1
        ' The page counter has already moved on, so more pages remain while it is still within the
        ' total.
        e.HasMorePages = (mintPage <= fncページ数())
    End Sub

    '=========================================================================================
    ' 処理名称：subPDF出力
    ' 処理説明：全ページを gobjCommDB.mstrCSV_Write_File_Name へＰＤＦで書出し（A4 横）
    '=========================================================================================
    Private Sub subPDF出力()
        Dim pdf As New PdfSharp.Pdf.PdfDocument
        Dim page As PdfSharp.Pdf.PdfPage
        Dim intPage As Integer
        ' 72 points per inch divided by 100 gives 0.72.
        Const C_PT As Single = 0.72                     '1/100 インチ → ポイント

        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
            ' The resolver is global to PdfSharp, so it is installed only once per process.
            PdfSharp.Fonts.GlobalFontSettings.FontResolver = New clsIPAフォント
        End If
        For intPage = 1 To fncページ数()
            page = pdf.AddPage()
            ' 297 mm by 210 mm makes each PDF page A4 landscape.
            page.Width = PdfSharp.Drawing.XUnit.FromMillimeter(297)
            page.Height = PdfSharp.Drawing.XUnit.FromMillimeter(210)
            Using xg As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                subページ描画(intPage,
                    Sub(strText, sngX, sngY, sngW, blnRight, sngSize)
                        xg.DrawString(strText, New PdfSharp.Drawing.XFont(C_フォント, sngSize), PdfSharp.Drawing.XBrushes.Black,
                                      New PdfSharp.Drawing.XRect(sngX * C_PT, sngY * C_PT, sngW * C_PT, sngSize * 2 * C_PT),
                                      IIf(blnRight, PdfSharp.Drawing.XStringFormats.TopRight, PdfSharp.Drawing.XStringFormats.TopLeft))
                    End Sub,
                    Sub(sngX1, sngY1, sngX2, sngY2) xg.DrawLine(PdfSharp.Drawing.XPens.Black, sngX1 * C_PT, sngY1 * C_PT, sngX2 * C_PT, sngY2 * C_PT))
            End Using
        Next intPage
        pdf.Save(gobjCommDB.mstrCSV_Write_File_Name)
    End Sub

    'ＰＤＦ用フォント（IPAゴシック）
    Private Class clsIPAフォント
        Implements PdfSharp.Fonts.IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            ' Every family and style request resolves to the single IPA Gothic face.
            Return New PdfSharp.Fonts.FontResolverInfo(C_フォント)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            ' The font bytes are read from the fixed file path on each request.
            Return IO.File.ReadAllBytes(C_フォントFile)
        End Function
    End Class

End Class
