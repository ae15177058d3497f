'=========================================================================================
' 処理名称：modMK2413
' 処理説明：在庫一覧（MK2413）の開始処理と共通変数
'=========================================================================================
Public Module modMK2413

    ''' <summary>
    ''' The program ID names the settings file and the report definition file, both looked for
    ''' beside the executable. The test helper also uses it to find the save dialog's file-name box,
    ''' which must contain this text.
    ''' </summary>
    Public gstrPGMID As String = "MK2413"                   'プログラムＩＤ
    Public gstrVER As String                                'バージョン
    Public gHeaderTitle As String                           '帳票タイトル
    ''' <summary>
    ''' sub初期処理 creates this form before sub帳票定義読込 writes the item definitions into its gudt項目Data.
    ''' Main then runs it as the application's main form.
    ''' </summary>
    Public gFrmプリント範囲 As Frmプリント範囲.mFrmプリント範囲  'プリント範囲フォーム
    Public gdtbMain As DataTable                            '一覧データ
    Public gintPrintType As Integer                         '1:表示 2:即印字 3:ＰＤＦ
    Public gobjCommDB As cls共通.clsCommDB                  '共通ＤＢ
    Public gobjSyohn As cls共通.clsSyohn                    '商品マスタ
    ''' <summary>
    ''' The array has slots 0 to 4. Each Header element's No attribute picks the slot it fills, so a
    ''' No outside 0 to 4 makes loading throw.
    ''' </summary>
    Public gudt帳票ヘッダー項目Data(4) As udt帳票ヘッダー項目Data  '1:ＣＳＶ 4:一覧

    '設定ファイル
    Public gintIni会社 As Integer
    Public gstrIni会社名 As String
    Public gintIni店舗 As Integer
    Public gintIni端末 As Integer
    Public gstrIni担当者 As String
    Public gstrIniDB_CONNECT As String
    Public gstrIniCSV_WRITE_PATH As String
    Public gintIniCSV_WRITE_Last As Integer                 '1:前回の保存場所
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gstrIniPDF_PATH As String
    ''' <summary>
    ''' The value comes through Val, so a missing or non-numeric entry reads as 0.
    ''' </summary>
    Public gintSENMON As Integer                            '1:専門店
    Public gintColor_Select As Integer                      '0:カラー選択なし
    Public gintSize_Select As Integer                       '0:サイズ選択なし

    'ファンクションボタン色
    Public gcolB表示 As Color = Color.LightSkyBlue
    Public gcolF表示 As Color = Color.Black
    Public gcolB即印字 As Color = Color.LightGreen
    Public gcolF即印字 As Color = Color.Black
    Public gcolBＰＤＦ As Color = Color.Khaki
    Public gcolFＰＤＦ As Color = Color.Black
    Public gcolBＣＳＶ As Color = Color.Plum
    Public gcolFＣＳＶ As Color = Color.Black

    '帳票定義の検索項目（キー＝添字）
    Public Structure udt項目Data
        Public mintKey As Integer
        Public mstrName As String
        Public mintIndex As Integer             '表示行 3～8（0:表示なし）
        Public mintToTxtFlag As Integer         '1:範囲
    End Structure

    '帳票定義の見出し
    Public Structure udt帳票ヘッダー項目Data
        ''' <summary>
        ''' There is one field for each attribute Nm1 to Nm13. XmlElement.GetAttribute returns an
        ''' empty string for an absent attribute, so missing names become empty strings, not
        ''' Nothing.
        ''' </summary>
        Public mstrHeaderNm1, mstrHeaderNm2, mstrHeaderNm3, mstrHeaderNm4, mstrHeaderNm5 As String
        Public mstrHeaderNm6, mstrHeaderNm7, mstrHeaderNm8, mstrHeaderNm9, mstrHeaderNm10 As String
        Public mstrHeaderNm11, mstrHeaderNm12, mstrHeaderNm13 As String
    End Structure

    ''' <summary>
    ''' The order is required: sub初期処理 must assign gFrmプリント範囲 before Application.Run shows it. Run
    ''' blocks until that form closes.
    ''' </summary>
    Sub Main()
        Application.EnableVisualStyles()
        sub初期処理()
        Application.Run(gFrmプリント範囲)
    End Sub

    '=========================================================================================
    ' 処理名称：sub初期処理
    ' 処理説明：設定ファイル読込、ＤＢ接続、帳票定義読込、プリント範囲フォーム作成
    '=========================================================================================
    Public Sub sub初期処理()
        ' The base directory, not the current directory, is used so the .ini and .xml files are
        ' found beside the executable wherever it is started from.
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        ' ReadAllLines throws if the settings file is missing, and there is no fallback.
        Dim strIni() As String = IO.File.ReadAllLines(IO.Path.Combine(strDir, gstrPGMID & ".ini"))

        gstrVER = "Ver." & GetType(modMK2413).Assembly.GetName.Version.ToString(3)
        ' Val turns an empty or non-numeric value into 0, so an absent key gives 0 here and in the
        ' other numeric settings.
        gintIni会社 = Val(fncIni_Get(strIni, "会社"))
        gstrIni会社名 = fncIni_Get(strIni, "会社名")
        gintIni店舗 = Val(fncIni_Get(strIni, "店舗"))
        gintIni端末 = Val(fncIni_Get(strIni, "端末"))
        gstrIni担当者 = fncIni_Get(strIni, "担当者")
        gstrIniDB_CONNECT = fncIni_Get(strIni, "DB_CONNECT")
        gstrIniCSV_WRITE_PATH = fncIni_Get(strIni, "CSV_WRITE_PATH")
        gintIniCSV_WRITE_Last = Val(fncIni_Get(strIni, "CSV_WRITE_Last"))
        gstrIniCSV_WRITE_PATHLast = fncIni_Get(strIni, "CSV_WRITE_PATHLast")
        gstrIniPDF_PATH = fncIni_Get(strIni, "PDF_PATH")
        gintSENMON = Val(fncIni_Get(strIni, "SENMON"))
        gintColor_Select = Val(fncIni_Get(strIni, "COLOR_SELECT"))
        gintSize_Select = Val(fncIni_Get(strIni, "SIZE_SELECT"))

        ' The DB object must exist before any gFnc名称取得 call, because every name lookup goes
        ' through it.
        gobjCommDB = New cls共通.clsCommDB(gstrIniDB_CONNECT)
        gobjSyohn = New cls共通.clsSyohn
        ' The form is created first because sub帳票定義読込 fills its gudt項目Data.
        gFrmプリント範囲 = New Frmプリント範囲.mFrmプリント範囲
        sub帳票定義読込(IO.Path.Combine(strDir, gstrPGMID & ".xml"))
    End Sub

    '設定ファイルの値（キー=値）　見つからない場合は空文字
    Private Function fncIni_Get(ByVal strIni() As String, ByVal strKey As String) As String
        Dim strLine As String
        For Each strLine In strIni
            ' A line matches only when, after trimming, it starts with the key followed directly
            ' by "=". So "会社名=…" does not match the key 会社, and a space before "=" prevents a
            ' match. The comparison is case-sensitive, and the first matching line wins, so later
            ' duplicates are ignored.
            If strLine.Trim.StartsWith(strKey & "=") Then
                ' Removes "key=" and trims the rest; for example, "  店舗=5 " gives "5".
                Return strLine.Trim.Substring(strKey.Length + 1).Trim
            End If
        Next
        ' An absent key returns an empty string, which the numeric settings turn into 0 through
        ' Val.
        Return ""
    End Function

    '=========================================================================================
    ' 処理名称：sub帳票定義読込
    ' 処理説明：帳票タイトル、検索項目（gudt項目Data 1～26）、見出し（1:ＣＳＶ 4:一覧）
    '=========================================================================================
    Private Sub sub帳票定義読込(ByVal strFile As String)
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlNode As Xml.XmlElement
        Dim i As Integer

        ' Load throws if the definition file is missing or is not well-formed XML.
        xmlDoc.Load(strFile)
        gHeaderTitle = xmlDoc.DocumentElement.GetAttribute("Title")
        With gFrmプリント範囲
            ' Only the key and name of slots 1 to 26 are reset here. Items missing from the XML
            ' keep an empty name, and their mintIndex and mintToTxtFlag are left as they were.
            For i = 1 To 26
                .gudt項目Data(i).mintKey = i
                .gudt項目Data(i).mstrName = ""
            Next i
            For Each xmlNode In xmlDoc.GetElementsByTagName("Item")
                ' Key is converted implicitly to Integer. A non-numeric value, or one that is not
                ' a valid index of gudt項目Data, throws.
                i = xmlNode.GetAttribute("Key")
                .gudt項目Data(i).mstrName = xmlNode.GetAttribute("Name")
                ' A missing Index attribute becomes 0, which the structure's comment defines as
                ' not shown.
                .gudt項目Data(i).mintIndex = Val(xmlNode.GetAttribute("Index"))
                .gudt項目Data(i).mintToTxtFlag = Val(xmlNode.GetAttribute("ToTxtFlag"))
            Next
        End With
        ' If two Header elements share the same No, the later one overwrites the earlier.
        For Each xmlNode In xmlDoc.GetElementsByTagName("Header")
            i = xmlNode.GetAttribute("No")
            With gudt帳票ヘッダー項目Data(i)
                .mstrHeaderNm1 = xmlNode.GetAttribute("Nm1")
                .mstrHeaderNm2 = xmlNode.GetAttribute("Nm2")
                .mstrHeaderNm3 = xmlNode.GetAttribute("Nm3")
                .mstrHeaderNm4 = xmlNode.GetAttribute("Nm4")
                .mstrHeaderNm5 = xmlNode.GetAttribute("Nm5")
                .mstrHeaderNm6 = xmlNode.GetAttribute("Nm6")
                .mstrHeaderNm7 = xmlNode.GetAttribute("Nm7")
                .mstrHeaderNm8 = xmlNode.GetAttribute("Nm8")
                .mstrHeaderNm9 = xmlNode.GetAttribute("Nm9")
                .mstrHeaderNm10 = xmlNode.GetAttribute("Nm10")
                .mstrHeaderNm11 = xmlNode.GetAttribute("Nm11")
                .mstrHeaderNm12 = xmlNode.GetAttribute("Nm12")
                .mstrHeaderNm13 = xmlNode.GetAttribute("Nm13")
            End With
        Next
    End Sub

    '=========================================================================================
    ' 処理名称：gFnc名称取得
    ' 処理説明：マスタ（tenpo, bumon, maker, color, size）の名称　無い場合は空文字
    '=========================================================================================
    Public Function gFnc名称取得(ByVal strMaster As String, ByVal lngCode As Long) As String
        ' The master table name is placed directly into the SQL text. The company from settings
        ' and the code are passed as @p0 and @p1, in that order.
        Return gobjCommDB.pfcDB_Get("SELECT name FROM " & strMaster & " WHERE kaisya = @p0 AND code = @p1", gintIni会社, lngCode)
    End Function

    Public Function gFnc部門名称取得(ByVal intBumon As Integer) As String
        ' The Integer department code is widened to Long for the lookup.
        Return gFnc名称取得("bumon", intBumon)
    End Function

    '読み込んだ商品（gobjSyohn.mudtSYOHN(0)）のメーカー名称
    Public Function FncMAKER_GET() As String
        ' These helpers read element 0 of mudtSYOHN, so a product must already be loaded into
        ' gobjSyohn. Otherwise they return whatever element 0 holds.
        Return gFnc名称取得("maker", gobjSyohn.mudtSYOHN(0).mintMAKER)
    End Function

    '読み込んだ商品の品番
    Public Function FncHINBAN_GET() As String
        ' Unlike its neighbours, this returns the stored value directly and makes no database
        ' lookup.
        Return gobjSyohn.mudtSYOHN(0).mstrHINBAN
    End Function

    '読み込んだ商品のカラー名称
    Public Function FncCOLOR_GET() As String
        Return gFnc名称取得("color", gobjSyohn.mudtSYOHN(0).mintCOLONO)
    End Function

    '読み込んだ商品のサイズ名称
    Public Function FncSIZE_GET() As String
        Return gFnc名称取得("size", gobjSyohn.mudtSYOHN(0).mintSIZENO)
    End Function

End Module
