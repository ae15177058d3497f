Namespace cls共通

    '日付管理（MK2413では呼び出す処理なし）
    Public Class mCls日付管理
    End Class

    '四捨五入（MK2413では呼び出す処理なし）
    Public Class mcls4Out5in
    End Class

    '=========================================================================================
    ' 処理名称：clsCommDB
    ' 処理説明：ＤＢ接続、メッセージ取得、ファイル保存ダイアログ、ＣＳＶ書込み
    '=========================================================================================
    Public Class clsCommDB

        ''' <summary>
        ''' Set only by FncGET_MSG on success. When no message is found, the previous text stays.
        ''' </summary>
        Public mstrMsg_1 As String                  '取得メッセージ

        Public mstrCSV_Write_Title As String        'ダイアログタイトル
        Public mstrCSV_Write_Path As String         '保存場所（選択後はそのフォルダ）
        Public mstrCSV_Write_Name As String         '初期ファイル名
        Public mstrCSV_Write_Filter As String       'フィルター
        Public mstrCSV_Write_Filter_Chk As String   '拡張子
        Public mstrCSV_Write_File_Name As String    '選択ファイル
        ''' <summary>
        ''' Set by every path out of pfcCSV_Write_Main, so callers read it right after the call.
        ''' </summary>
        Public mintCSV_Write_Status As Integer      '0:選択 1:中止 2:書込み不可 9:ダイアログエラー

        ''' <summary>
        ''' One connection is opened in the constructor and shared by every query on this object.
        ''' Nothing here closes it.
        ''' </summary>
        Private mcon As Npgsql.NpgsqlConnection

        Public Sub New(ByVal strConnect As String)
            mcon = New Npgsql.NpgsqlConnection(strConnect)
            ' If Open fails, the constructor throws and no object is created.
            mcon.Open()
        End Sub

        '=========================================================================================
        ' 処理名称：pfcDB_Select
        ' 処理説明：ＳＱＬ（値はパラメータ @p0, @p1 …）の結果
        '=========================================================================================
        Public Function pfcDB_Select(ByVal strSQL As String, ByVal ParamArray objParam() As Object) As DataTable
            Dim dtb As New DataTable
            Dim i As Integer

            Using cmd As New Npgsql.NpgsqlCommand(strSQL, mcon)
                For i = 0 To objParam.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, objParam(i))
                Next i
                Using rdr As Npgsql.NpgsqlDataReader = cmd.ExecuteReader()
                    dtb.Load(rdr)
                End Using
            End Using
            Return dtb
        End Function

        '１件目の１項目目（無い場合は空文字）
        Public Function pfcDB_Get(ByVal strSQL As String, ByVal ParamArray objParam() As Object) As String
            ' This returns "" when there are no rows. A database NULL in the first cell also comes
            ' back as "", since DBNull.ToString is empty.
            Dim dtb As DataTable = pfcDB_Select(strSQL, objParam)
            If dtb.Rows.Count = 0 Then
                Return ""
            End If
            Return dtb.Rows(0)(0).ToString
        End Function

        '=========================================================================================
        ' 処理名称：FncGET_MSG
        ' 処理説明：メッセージ番号 From～To の最初のメッセージを mstrMsg_1 へ
        '=========================================================================================
        Public Function FncGET_MSG(ByVal intFrom As Integer, ByVal intTo As Integer) As Boolean
            ' BETWEEN includes both ends, and ORDER BY msgno makes row 0 the lowest-numbered
            ' message in the range.
            Dim dtb As DataTable = pfcDB_Select("SELECT msg FROM msg WHERE msgno BETWEEN @p0 AND @p1 ORDER BY msgno", intFrom, intTo)
            If dtb.Rows.Count = 0 Then
                Return False
            End If
            mstrMsg_1 = dtb.Rows(0)("msg")
            Return True
        End Function

        '=========================================================================================
        ' 処理名称：pfcCSV_Write_Main
        ' 処理説明：保存ダイアログ　結果は mintCSV_Write_Status、mstrCSV_Write_File_Name
        '=========================================================================================
        Public Sub pfcCSV_Write_Main()
            Dim dlg As New SaveFileDialog

            ' Clearing the name first means any cancel or error leaves it empty for the caller.
            mstrCSV_Write_File_Name = ""
            Try
                dlg.Title = mstrCSV_Write_Title
                dlg.InitialDirectory = mstrCSV_Write_Path
                dlg.FileName = mstrCSV_Write_Name
                dlg.Filter = mstrCSV_Write_Filter
                dlg.DefaultExt = mstrCSV_Write_Filter_Chk
                ' Closing or cancelling the dialog gives status 1.
                If dlg.ShowDialog() <> DialogResult.OK Then
                    mintCSV_Write_Status = 1
                    Return
                End If
                mstrCSV_Write_File_Name = dlg.FileName
            Catch ex As Exception
                mintCSV_Write_Status = 9
                Return
            End Try
            Try
                '書込みできるファイルか
                Using fs As New IO.FileStream(mstrCSV_Write_File_Name, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                End Using
            Catch ex As Exception
                mintCSV_Write_Status = 2
                Return
            End Try
            ' The chosen folder becomes the starting folder for the next dialog.
            mstrCSV_Write_Path = IO.Path.GetDirectoryName(mstrCSV_Write_File_Name)
            mintCSV_Write_Status = 0
        End Sub

        '=========================================================================================
        ' 処理名称：pfcCSV_Write_Item
        ' 処理説明：選択ファイルへ１行書込み（False:新規 True:追加）
        '=========================================================================================
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strItem As String) As Boolean
            Try
                ' blnAppend False overwrites the file, and True adds to it. Each call opens and
                ' closes the file and writes one Shift_JIS line ending in CRLF. Any exception
                ' gives False.
                Using sw As New IO.StreamWriter(mstrCSV_Write_File_Name, blnAppend, Text.Encoding.GetEncoding("shift_jis"))
                    sw.Write(strItem & vbCrLf)
                End Using
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

    End Class

    '=========================================================================================
    ' 処理名称：clsSyohn
    ' 処理説明：商品マスタ
    '=========================================================================================
    Public Class clsSyohn

        Public Structure udtSYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long                   'ＪＡＮコード
            Public mintMAKER As Integer
            Public mstrHINBAN As String
            Public mintCOLONO As Integer
            Public mintSIZENO As Integer
        End Structure

        ''' <summary>
        ''' This single-element array is the working record. The caller sets mintKAISYA, mintTENPO
        ''' and mlngCD before calling fnc商品_get.
        ''' </summary>
        Public mudtSYOHN(0) As udtSYOHN

        Public Sub sub商品_Clear_All()
            ' Resets every field to its default: 0 for numbers and Nothing for the string.
            mudtSYOHN(0) = New udtSYOHN
        End Sub

        '=========================================================================================
        ' 処理名称：fnc商品_get
        ' 処理説明：会社、店舗、ＪＡＮの商品（店舗の商品が無い場合は店舗0）　無い場合は False
        '=========================================================================================
        Public Function fnc商品_get() As Boolean
            Dim dtb As DataTable

            With mudtSYOHN(0)
                ' ORDER BY tenpo DESC puts the store's own row ahead of the store-0 row when both
                ' exist, and only row 0 is read.
                dtb = gobjCommDB.pfcDB_Select("SELECT maker, hinban, colono, sizeno FROM syohn WHERE kaisya = @p0 AND syohn = @p1 AND tenpo IN (@p2, 0) ORDER BY tenpo DESC", .mintKAISYA, .mlngCD, .mintTENPO)
                If dtb.Rows.Count = 0 Then
                    Return False
                End If
                .mintMAKER = dtb.Rows(0)("maker")
                .mstrHINBAN = dtb.Rows(0)("hinban")
                .mintCOLONO = dtb.Rows(0)("colono")
                .mintSIZENO = dtb.Rows(0)("sizeno")
            End With
            Return True
        End Function

    End Class

End Namespace
