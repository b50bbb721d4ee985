' Builds the product search screen's layout definition and unpacks it into the shared item, check
' box, radio box, command and printer data. subXML_NoFile fills mXml画面定義 with comma-separated
' default rows and serializes them to mstrXml画面定義_File. subXml_to_項目Data then splits each row and
' hands the pieces to a per-kind converter that writes into slots of gudt項目Data,
' gudtチェックボックス項目Data, gudtラジオボックス項目Data and gudtCommandData. fncMenzei_Nm_Get reads slot 20 of
' gudt項目Data, so it depends on that conversion having run first.
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every property of mXml画面定義 with default rows, then writes the whole object as XML. It
    ''' writes the file only and does not fill the item arrays, so subXml_to_項目Data still has to run
    ''' afterwards.
    ''' </summary>
    Private Sub subXML_NoFile()

        'データ配列インスタンス作成
        mXml画面定義.Xml名称 = "Dummy,Name              ,Flag,Key,PosX,PosY,Inde,Tabs,Home,Order,Note,NoteContents  ,ToTxtFlag,InitFrom,     InitTo       ,NnsMaxByte,CopyFlag,Memo1                                                        ,Meno2             ,"
        mXml画面定義.Xmlタイトル = "Dummy,              ,0000,000,0000,0000,0000,0000,0999,00000,0000,              ,000000000,0000000000000,000000000000000,0000000000,00000000,商　品　抽　出                                               ,                  ,"
        mXml画面定義.Xml店舗 = "Dummy,対象店舗*:        ,0001,001,0040,0010,0001,0001,0003,00000,0000,店舗          ,000000001,0000000000000,000000000099999,0000000005,00000001,店舗番号を設定してください。　０－９９９９９                 ,                  ,"
        mXml画面定義.Xml部門 = "Dummy,部門*:            ,0001,002,0040,0050,0002,0001,0005,00000,0002,部門          ,000000001,0000000000000,000000000009999,0000000005,00000001,部門番号を設定してください。  ０－９９９９                   ,                  ,"
        mXml画面定義.Xml仕入 = "Dummy,仕入先*:          ,0001,003,0040,0090,0003,0001,0008,00000,0002,仕入先        ,000000001,0000000000000,000000000999999,0000000006,00000001,仕入先番号を設定してください。  ０－９９９９９９             ,                  ,"
        mXml画面定義.Xmlメーカー = "Dummy,メーカー*:    ,0001,004,0040,0130,0004,0001,0009,00000,0000,メーカー      ,000000001,0000000000000,000000999999999,0000000009,00000001,メーカー番号を設定してください。　０－９９９９９９９９９     ,                  ,"
        mXml画面定義.Xmlクラス = "Dummy,クラス*:        ,0001,005,0040,0170,0005,0001,0023,00000,0000,クラス        ,000000001,0000000000000,000000000009999,0000000004,00000001,クラス番号を設定してください。　０－９９９９                 ,                  ,"
        mXml画面定義.Xmlレポート = "Dummy,レポート :    ,0001,006,0040,0210,0006,0001,0000,00000,0000,ﾚﾎﾟｰﾄ         ,000000001,0000000000000,000000000009999,0000000004,00000001,レポート番号を設定してください。　０－９９９９               ,                  ,"
        mXml画面定義.Xml商品 = "Dummy,商品 :            ,0001,007,0040,0290,0008,0001,0000,00000,0000,商品　　　    ,000000001,0000000000000,009999999999999,0000000013,00000001,商品番号を設定してください。　０－９９９９９９９９９９９９９ ,                  ,"
        mXml画面定義.Xml免税区分 = "Dummy,免税区分  :　   ,0001,020,0040,0250,0007,0001,0000,00000,0000,免税区分      ,000000001,0000000000000,000000000000009,0000000001,00000001,免税区分を設定してください。　０：通常　１：一般物品　２：消耗品　９：部門に準ずる, ,"

        mXml画面定義.Xml発注タイプ = "Dummy,発注タイプ :    ,0001,021,0040,0330,0021,0001,0000,00000,0000,発注タイプ    ,000000001,0000000000000,000000000000009,0000000001,00000001,発注タイプを設定してください。　０－９                       ,                  ,"

        mXml画面定義.Xml担当者 = "Dummy,担当者*:        ,0001,008,0500,0010,0009,0001,0014,00000,0002,担当者        ,000000001,0000000000000,000000000099999,0000000005,00000001,担当者番号を設定してください。　０－９９９９９               ,                  ,"
        mXml画面定義.Xml棚番号 = "Dummy,棚番号*: 　　　 ,0001,009,0500,0050,0010,0001,0000,00000,0000,棚番号　      ,000000001,0000000000000,000000099999999,0000000008,00000001,棚番号を設定してください。　０－９９９９                     ,                  ,"
        mXml画面定義.Xml登録日付 = "Dummy,登録日付 : 　 ,0001,010,0500,0090,0011,0001,0900,00000,0000,登録日付　　　,000000001,0000000000000,000000099999999,0000000010,00000001,登録日付を設定してください。　０－９９９９９９９９           ,                  ,"
        mXml画面定義.Xml最終売上 = "Dummy,最終売上 : 　 ,0001,011,0500,0130,0012,0001,0900,00000,0000,最終売上　　　,000000001,0000000000000,000000099999999,0000000010,00000001,最終売上日付を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml品番 = "Dummy,品番 : 　　　     ,0000,012,0500,0170,0013,0001,0030,00000,0000,品番　　　    ,000000001,             ,zzzzzzzzzzzzzzz,0000000015,00000001,品番を設定してください。　－ｚｚｚｚｚｚｚｚｚｚｚｚｚｚｚ   ,                  ,"
        mXml画面定義.Xmlカラー = "Dummy,カラー*: 　　   ,0000,013,0500,0210,0014,0001,1308,00000,0000,カラー　　    ,000000001,0000000000000,000000000009999,0000000004,00000001,カラー番号を設定してください。　０－９９９９                 ,                  ,"
        mXml画面定義.Xmlサイズ = "Dummy,サイズ*: 　　   ,0000,014,0500,0250,0015,0001,1306,00000,0000,サイズ　　    ,000000001,0000000000000,000000000009999,0000000004,00000001,サイズ番号を設定してください。　０－９９９９                 ,                  ,"
        mXml画面定義.Xmlメーカー名称 = "Dummy,メーカー名称: ,0000,000,0040,0290,0016,0000,0000,00000,0000,メーカー  ,000000000,             ,               ,0000000020,00000000,メーカー名称を設定してください。　０－９９９９９９９９９     ,                  ,"
        mXml画面定義.Xml速報在庫 = "Dummy,速報在庫 :    ,0000,006,0040,0310,0017,0001,0000,00000,0000,速報在庫      ,000000001,0000000000000,000000000009999,0000000004,00000001,速報在庫数量を設定してください。　-9999～9999               ,                  ,"
        mXml画面定義.Xml季節 = "Dummy,季節*:     　　   ,0000,014,0500,0290,0018,0001,1303,00000,0000,季節　　      ,000000001,0000000000000,000000000009999,0000000004,00000001,季節番号を設定してください。　０－９９９９                 ,                  ,"
        mXml画面定義.Xmlカラー名称 = "Dummy,カラー名称 :　   ,0000,018,0500,0330,0019,0001,0000,00000,0000,カラー名称　  ,000000001,　　　　　　　,zzzzzzzzzz,0000000010,00000001,カラー名称を設定してください。　                 ,                  ,"
        mXml画面定義.Xmlサイズ名称 = "Dummy,サイズ名称 :　   ,0000,019,0500,0350,0020,0001,0000,00000,0000,サイズ名称　  ,000000001,　　　　　　　,zzzzzzzzzz,0000000010,00000001,サイズ名称を設定してください。　                ,                  ,"

        ' Check box and radio rows use a different layout: index 0 is a label, 1 a flag, 2 the
        ' group box name, 3 to 6 its location and size, and then six groups of four values (flag,
        ' X, Y, text) at indexes 7 to 30.
        mXml画面定義.Xmlチェック1 = "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NoyUse  ,,,"
        mXml画面定義.Xmlチェック2 = "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"

        mXml画面定義.Xmlラジオ1 = "　Use     ,1,対象範囲,025,105,963,050,0,500,021,商品・売上 両対象,1,100,021,商品のみ 対象,0,300,021,売上のみ 対象,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"

        mXml画面定義.Xmlラジオ2 = "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"

        mXml画面定義.Xmlラジオ3 = "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"

        mXml画面定義.Xml帳票ヘッダーA = "Dummy,顧客番号  ,カナ氏名  ,性別      ,生年月日  ,店舗      ,備考      ,電話番号  ,郵便番号  ,住所－１      ,住所－２      ,商圏      ,DM発行    ,履歴集計    ,ﾗﾝｸ       ,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーB = "Dummy,          ,顧客氏名  ,結婚      ,入会日付  ,担当      ,連絡先    ,電話番号  ,郵便番号  ,連絡先住所－１,連絡先住所－２,職業      ,DM送付    ,売掛管理    ,締日      ,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーC = "Dummy,          ,抽出リスト,誕生月    ,          ,          ,          ,          ,          ,              ,              ,          ,集計期間  ,期間買上金額,最終来店日,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーD = "Dummy,          ,          ,          ,          ,          ,          ,          ,          ,              ,              ,          ,          ,            ,          ,,,,,,,,,,,,,,,,,,"
        ' An empty printer name is stored here and is later copied unchanged into gstrPrinterNm.
        mXml画面定義.Xmlプリンター = ""


        ' The second argument False makes the writer overwrite any existing file instead of
        ' appending, and the Shift_JIS encoding is applied to the XML text it writes.
        Dim objStreamWriter_開始 As New StreamWriter(mstrXml画面定義_File, False, Shift_JIS)
        'シリアル化および書き込み
        serializer.Serialize(objStreamWriter_開始, mXml画面定義)
        'ファイルを閉じる
        objStreamWriter_開始.Close()

    End Sub
    ''' <summary>
    ''' Converts the loaded definition into the global item tables. The slot number passed to each
    ''' converter, not the Key column in the string, decides where a row lands. For example, the
    ''' tax-exemption row goes to slot 20 and the order-type row goes to slot 21.
    ''' </summary>
    Private Sub subXml_to_項目Data()

        'タイトル項目定義変換
        gudt項目Data(0).mintHome = 14
        Dim strData() As String
        ' Worked example with the store row: strData(1) "対象店舗*:        " is trimmed to "対象店舗*:",
        ' strData(2) "0001" gives mintFlag 1, strData(14) gives mlngInitTo 99999, and strData(15)
        ' gives mintNnsMaxByte 5.
        strData = Split(mXml画面定義.Xmlタイトル, ",")
        sub各項目定義変換処理(strData, 0)

        strData = Split(mXml画面定義.Xml店舗, ",")
        sub各項目定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xml部門, ",")
        sub各項目定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xml仕入, ",")
        sub各項目定義変換処理(strData, 3)

        strData = Split(mXml画面定義.Xmlメーカー, ",")
        sub各項目定義変換処理(strData, 4)

        strData = Split(mXml画面定義.Xmlクラス, ",")
        sub各項目定義変換処理(strData, 5)

        strData = Split(mXml画面定義.Xmlレポート, ",")
        sub各項目定義変換処理(strData, 6)

        strData = Split(mXml画面定義.Xml商品, ",")
        sub各項目定義変換処理(strData, 7)



        strData = Split(mXml画面定義.Xml担当者, ",")
        sub各項目定義変換処理(strData, 8)

        strData = Split(mXml画面定義.Xml棚番号, ",")
        sub各項目定義変換処理(strData, 9)

        strData = Split(mXml画面定義.Xml登録日付, ",")
        sub各項目定義変換処理(strData, 10)

        strData = Split(mXml画面定義.Xml最終売上, ",")
        sub各項目定義変換処理(strData, 11)

        strData = Split(mXml画面定義.Xml品番, ",")
        sub各項目定義変換処理(strData, 12)

        strData = Split(mXml画面定義.Xmlカラー, ",")
        sub各項目定義変換処理(strData, 13)

        strData = Split(mXml画面定義.Xmlサイズ, ",")
        sub各項目定義変換処理(strData, 14)

        ' In VB, comparing a String to Nothing with = is also true for an empty string. A missing
        ' or empty row therefore skips its converter, and slots 15 to 19 keep whatever they held
        ' before.
        If mXml画面定義.Xmlメーカー名称 = Nothing Then

        Else
            strData = Split(mXml画面定義.Xmlメーカー名称, ",")
            sub各項目定義変換処理(strData, 15)
        End If

        If mXml画面定義.Xml速報在庫 = Nothing Then

        Else
            strData = Split(mXml画面定義.Xml速報在庫, ",")
            sub各項目定義変換処理(strData, 16)
        End If

        If mXml画面定義.Xml季節 = Nothing Then

        Else

            strData = Split(mXml画面定義.Xml季節, ",")
            sub各項目定義変換処理(strData, 17)
        End If


        If mXml画面定義.Xmlカラー名称 = Nothing Then

        Else

            strData = Split(mXml画面定義.Xmlカラー名称, ",")
            sub各項目定義変換処理(strData, 18)
        End If

        If mXml画面定義.Xmlサイズ名称 = Nothing Then

        Else

            strData = Split(mXml画面定義.Xmlサイズ名称, ",")
            sub各項目定義変換処理(strData, 19)
        End If

        strData = Split(mXml画面定義.Xml免税区分, ",")
        sub各項目定義変換処理(strData, 20)

        strData = Split(mXml画面定義.Xml発注タイプ, ",")
        sub各項目定義変換処理(strData, 21)

        'チェックボックス定義変換

        strData = Split(mXml画面定義.Xmlチェック1, ",")
        ' The second argument is the 1-based slot in gudtチェックボックス項目Data. Radio boxes and report
        ' headers below use the same numbering.
        subチェックボックス定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xmlチェック2, ",")
        subチェックボックス定義変換処理(strData, 2)
        'ラジオボックス定義変換

        strData = Split(mXml画面定義.Xmlラジオ1, ",")
        subラジオボックス定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xmlラジオ2, ",")
        subラジオボックス定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xmlラジオ3, ",")
        subラジオボックス定義変換処理(strData, 3)

        strData = Split(mXml画面定義.Xml帳票ヘッダーA, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xml帳票ヘッダーB, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xml帳票ヘッダーC, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 3)

        strData = Split(mXml画面定義.Xml帳票ヘッダーD, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 4)

        ' The printer name passes through as it is, so an empty value in the definition gives an
        ' empty gstrPrinterNm.
        gstrPrinterNm = mXml画面定義.Xmlプリンター

        'ヘルプコマンド定義
        strData = Split(mstrCommand, ",")
        ' mstrCommand is split the same way as the layout rows, and its first five entries become
        ' the help command slots.
        subCommand項目定義変換処理(strData)

    End Sub
    ''' <summary>
    ''' Copies up to five comma-separated entries into gudtCommandData slots 1 to 5, shifting by one
    ''' so that element 0 goes to slot 1. Any entries after the fifth are ignored. A shorter list,
    ''' for example "A,B", fills only slots 1 and 2 and leaves slots 3 to 5 unchanged.
    ''' </summary>
    Private Sub subCommand項目定義変換処理(ByVal strData() As String)
        Dim intI As Integer
        For intI = 0 To strData.GetUpperBound(0)
            Select Case intI
                Case 0
                    gudtCommandData(1).mstrCommand = strData(0)
                Case 1
                    gudtCommandData(2).mstrCommand = strData(1)
                Case 2
                    gudtCommandData(3).mstrCommand = strData(2)
                Case 3
                    gudtCommandData(4).mstrCommand = strData(3)
                Case 4
                    gudtCommandData(5).mstrCommand = strData(4)
            End Select


        Next
    End Sub

    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)

    End Sub


    ''' <summary>
    ''' Copies one check box group row into slot intI. The row must have at least 31 elements, or
    ''' reading strData(30) throws. Each text value is converted implicitly on assignment, so "025"
    ''' becomes 25.
    ''' </summary>
    Private Sub subチェックボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        gudtチェックボックス項目Data(intI).mintFlag = strData(1)
        gudtチェックボックス項目Data(intI).mstrGbxNm = strData(2)
        gudtチェックボックス項目Data(intI).mintLocationX = strData(3)
        gudtチェックボックス項目Data(intI).mintLocationY = strData(4)

        gudtチェックボックス項目Data(intI).mintSizeWidth = strData(5)
        gudtチェックボックス項目Data(intI).mintSizeHeight = strData(6)

        gudtチェックボックス項目Data(intI).mblnchkNm1Flag = strData(7)
        gudtチェックボックス項目Data(intI).mintchkNm1_X = strData(8)
        gudtチェックボックス項目Data(intI).mintchkNm1_Y = strData(9)
        gudtチェックボックス項目Data(intI).mstrchkNm1 = strData(10)


        gudtチェックボックス項目Data(intI).mblnchkNm2Flag = strData(11)
        gudtチェックボックス項目Data(intI).mintchkNm2_X = strData(12)
        gudtチェックボックス項目Data(intI).mintchkNm2_Y = strData(13)
        gudtチェックボックス項目Data(intI).mstrchkNm2 = strData(14)


        gudtチェックボックス項目Data(intI).mblnchkNm3Flag = strData(15)
        gudtチェックボックス項目Data(intI).mintchkNm3_X = strData(16)
        gudtチェックボックス項目Data(intI).mintchkNm3_Y = strData(17)
        gudtチェックボックス項目Data(intI).mstrchkNm3 = strData(18)


        gudtチェックボックス項目Data(intI).mblnchkNm4Flag = strData(19)
        gudtチェックボックス項目Data(intI).mintchkNm4_X = strData(20)
        gudtチェックボックス項目Data(intI).mintchkNm4_Y = strData(21)
        gudtチェックボックス項目Data(intI).mstrchkNm4 = strData(22)

        gudtチェックボックス項目Data(intI).mblnchkNm5Flag = strData(23)
        gudtチェックボックス項目Data(intI).mintchkNm5_X = strData(24)
        gudtチェックボックス項目Data(intI).mintchkNm5_Y = strData(25)
        gudtチェックボックス項目Data(intI).mstrchkNm5 = strData(26)

        gudtチェックボックス項目Data(intI).mblnchkNm6Flag = strData(27)
        gudtチェックボックス項目Data(intI).mintchkNm6_X = strData(28)
        gudtチェックボックス項目Data(intI).mintchkNm6_Y = strData(29)
        gudtチェックボックス項目Data(intI).mstrchkNm6 = strData(30)

        ' Each of the six boxes is checked on its own: any item whose flag column is exactly 2
        ' starts checked. This code only ever sets a _Chk value to True, so a value already True
        ' in the slot stays True.
        If CInt(strData(7)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm1_Chk = True
        End If
        If CInt(strData(11)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm2_Chk = True
        End If
        If CInt(strData(15)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm3_Chk = True
        End If
        If CInt(strData(19)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm4_Chk = True
        End If
        If CInt(strData(23)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm5_Chk = True
        End If
        If CInt(strData(27)) = 2 Then
            gudtチェックボックス項目Data(intI).mblnchkNm6_Chk = True
        End If

    End Sub
    ''' <summary>
    ''' Same column layout and conversions as the check box version, applied to slot intI of
    ''' gudtラジオボックス項目Data.
    ''' </summary>
    Private Sub subラジオボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        gudtラジオボックス項目Data(intI).mintFlag = strData(1)
        gudtラジオボックス項目Data(intI).mstrGbxNm = strData(2)
        gudtラジオボックス項目Data(intI).mintLocationX = strData(3)
        gudtラジオボックス項目Data(intI).mintLocationY = strData(4)

        gudtラジオボックス項目Data(intI).mintSizeWidth = strData(5)
        gudtラジオボックス項目Data(intI).mintSizeHeight = strData(6)

        gudtラジオボックス項目Data(intI).mblnchkNm1Flag = strData(7)
        gudtラジオボックス項目Data(intI).mintchkNm1_X = strData(8)
        gudtラジオボックス項目Data(intI).mintchkNm1_Y = strData(9)
        gudtラジオボックス項目Data(intI).mstrchkNm1 = strData(10)


        gudtラジオボックス項目Data(intI).mblnchkNm2Flag = strData(11)
        gudtラジオボックス項目Data(intI).mintchkNm2_X = strData(12)
        gudtラジオボックス項目Data(intI).mintchkNm2_Y = strData(13)
        gudtラジオボックス項目Data(intI).mstrchkNm2 = strData(14)


        gudtラジオボックス項目Data(intI).mblnchkNm3Flag = strData(15)
        gudtラジオボックス項目Data(intI).mintchkNm3_X = strData(16)
        gudtラジオボックス項目Data(intI).mintchkNm3_Y = strData(17)
        gudtラジオボックス項目Data(intI).mstrchkNm3 = strData(18)


        gudtラジオボックス項目Data(intI).mblnchkNm4Flag = strData(19)
        gudtラジオボックス項目Data(intI).mintchkNm4_X = strData(20)
        gudtラジオボックス項目Data(intI).mintchkNm4_Y = strData(21)
        gudtラジオボックス項目Data(intI).mstrchkNm4 = strData(22)

        gudtラジオボックス項目Data(intI).mblnchkNm5Flag = strData(23)
        gudtラジオボックス項目Data(intI).mintchkNm5_X = strData(24)
        gudtラジオボックス項目Data(intI).mintchkNm5_Y = strData(25)
        gudtラジオボックス項目Data(intI).mstrchkNm5 = strData(26)

        gudtラジオボックス項目Data(intI).mblnchkNm6Flag = strData(27)
        gudtラジオボックス項目Data(intI).mintchkNm6_X = strData(28)
        gudtラジオボックス項目Data(intI).mintchkNm6_Y = strData(29)
        gudtラジオボックス項目Data(intI).mstrchkNm6 = strData(30)


        ' The ElseIf chain lets only the first item whose flag is 2 start selected, as a radio
        ' group needs. For the default radio row the flags are 0, 1, 0, 0, 0, 0, so no item is
        ' preselected.
        If CInt(strData(7)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm1_Chk = True
        ElseIf CInt(strData(11)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm2_Chk = True
        ElseIf CInt(strData(15)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm3_Chk = True
        ElseIf CInt(strData(19)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm4_Chk = True
        ElseIf CInt(strData(23)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm5_Chk = True
        ElseIf CInt(strData(27)) = 2 Then
            gudtラジオボックス項目Data(intI).mblnchkNm6_Chk = True

        End If

    End Sub
    ''' <summary>
    ''' Copies one item row into gudt項目Data(intI), converting the zero-padded text to numbers on
    ''' assignment. The row must have at least 19 elements, or reading strData(18) throws.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        '各項目定義の固定部分

        gudt項目Data(intI).mstrName = strData(1).Trim
        gudt項目Data(intI).mintFlag = strData(2)
        gudt項目Data(intI).mintKey = strData(3)
        gudt項目Data(intI).mintPosX = strData(4)
        gudt項目Data(intI).mintPosY = strData(5)
        gudt項目Data(intI).mintIndex = strData(6)
        gudt項目Data(intI).mintTabStop = strData(7)
        gudt項目Data(intI).mintHome = strData(8)

        '各項目名称定義文字定義
        gudt項目Data(intI).mintOrder = strData(9)
        gudt項目Data(intI).mintNoteFlag = strData(10)
        gudt項目Data(intI).mstrNoteContents = strData(11)

        '文字長判定

        gudt項目Data(intI).mintToTxtFlag = strData(12)
        ' Slots 12, 15, 18 and 19 hold text bounds, such as blanks or "zzzzzzzzzzzzzzz", that
        ' would not convert to a number. Those bounds are kept as trimmed strings. Trim also
        ' removes the full-width spaces used as blanks in slots 18 and 19.
        Select Case intI
            Case 12, 15, 18, 19
                '文字入力
                gudt項目Data(intI).mstrInitFrom = strData(13).Trim
                gudt項目Data(intI).mstrInitTo = strData(14).Trim
            Case Else
                ' Every other slot needs numeric bounds. For the product row, "009999999999999"
                ' converts to 9999999999999, which only a Long can hold.
                gudt項目Data(intI).mlngInitFrom = strData(13)
                gudt項目Data(intI).mlngInitTo = strData(14)

        End Select
        gudt項目Data(intI).mintNnsMaxByte = strData(15)
        gudt項目Data(intI).mintCopyFlag = strData(16)
        gudt項目Data(intI).mstrMemo1 = strData(17).Trim
        gudt項目Data(intI).mstrMemo2 = strData(18).Trim

    End Sub
    ''' <summary>
    ''' Returns the NM column of the gdtbMenzei row whose key equals intCd. It returns Nothing when
    ''' slot 20 is not enabled with flag 1, or when no row matches.
    ''' </summary>
    Public Function fncMenzei_Nm_Get(ByVal intCd As Integer) As String
        fncMenzei_Nm_Get = Nothing
        Dim fobjdr As DataRow
        Dim findkey(0) As Object

        ' Slot 20 is filled from Xml免税区分, whose default Flag column "0001" converts to 1, so the
        ' lookup runs only after subXml_to_項目Data has run.
        If gudt項目Data(20).mintFlag <> 1 Then
            Exit Function
        End If

        '※ｷｰをｾｯﾄ
        findkey(0) = intCd
        ' DataRowCollection.Find needs gdtbMenzei to have a primary key, and findkey supplies one
        ' value for it.
        fobjdr = gdtbMenzei.Rows.Find(findkey)
        If fobjdr Is Nothing Then
            'データなし
            Exit Function

        Else

            ' ToString turns a DBNull NM value into an empty string rather than Nothing.
            fncMenzei_Nm_Get = fobjdr.Item("NM").ToString

        End If


    End Function

    ''' <summary>
    ''' Writes a timestamped trace line to the debug output before running the shared tag handling
    ''' for the tax-exemption field.
    ''' </summary>
    Private Sub txt免税区分F_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt免税区分F.DoubleClick
        Debug.Print(Now & Space(1) & "txt免税区分F_DoubleClick:")

        'コードヘルプ処理
        subタグ処理()


    End Sub

End Class
