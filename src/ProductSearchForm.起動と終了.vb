' Starts and shuts down the product search form around one shared database connection and a set of
' global table objects. On load it fixes the window style, runs the common start routine, then
' opens a new connection or reuses one already open. It hands that connection and the common
' object to every table object, copies the XML start-up settings into globals, and fills the
' screen lists. mblnDBOpen records whether this form opened the connection, so closing only closes
' a connection it owns. On close it writes the operator, operator level and last CSV write path
' back to the XML settings, runs the common end routine and releases the globals.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

#Region "<< 共通項目 >>"

    '---------------------------------------------------------------------------
    ' 機能      : Form　Close
    '
    ' 返り値    : なし　
    '
    ' 機能説明  : Formがクローズされるときに発生
    '
    ' 備考      : 
    '---------------------------------------------------------------------------
    Private Sub mFrmH0561KC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '初期設定 値セット
        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "#0")
        ' The format strings turn the numbers into text for the XML settings, for example 42
        ' becomes "42" and 0 becomes "0".
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")

        'パス退避
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        ' Runs while gobjCommDB still holds the common object, before the connection is closed and
        ' the reference is cleared below.
        gobjCommDB.psb共通終了()

        'DB Close
        If mblnDBOpen = True Then
            ' mblnDBOpen is False when the connection was inherited, so a connection opened
            ' elsewhere stays open for its owner.
            gobjCommDB.mcnnMate.Close()
        End If

        'オブジェクト一括破棄
        gobjCommDB = Nothing
        gobjTenpo = Nothing
        gobjTanto = Nothing
        gobjSName = Nothing
        gobjBumon = Nothing
        gobjSyohn = Nothing
        gFrmMs_Get = Nothing
    End Sub


#End Region

    '---------------------------------------------------------------------------
    ' 機能      : 起動時処理
    '
    ' 返り値    : なし　
    '
    ' 機能説明  : Formが最初にロードされるときに発生します
    '
    ' 備考      : 
    '---------------------------------------------------------------------------
    Private Sub mFrmH0561KC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Writes a timestamped trace line to the debug output only.
        Debug.Print(Now & Space(1) & "FrmH0561KC_Load")
        gstrVER = "Ver " & ProductVersion

        'ツールバーサイズ変更無
        ControlBox = False
        ' With the control box hidden and an empty caption, the title bar shows no buttons or
        ' text.
        Me.Text = " "
        SizeGripStyle = Windows.Forms.SizeGripStyle.Hide
        ' A fixed border and hidden size grip keep the user from resizing the form.
        FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        gstrAPL_PATH = Application.StartupPath
        ' The start-up path is given to the common object before the common start routine below
        ' runs.
        gobjCommDB.mstrPATH = gstrAPL_PATH

        '共通開始処理
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            ' End stops the program at once instead of returning from this handler.
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            End
        End If

        'データベース接続
        If gcnnMate.State = ConnectionState.Closed Then
            'オープンしていない時

            'データベース接続
            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")

                End

            Else
                'データベースの接続が成功した場合
                gcnnMate = gobjCommDB.mcnnMate
                ' Marks this form as the owner of the new connection, so FormClosed will close it.
                mblnDBOpen = True
            End If
        Else
            'オープンしている時 

            'DBの接続を引継ぐ
            gobjCommDB.mcnnMate = gcnnMate
            ' The connection belongs to an earlier opener, so FormClosed must not close it.
            mblnDBOpen = False
        End If

        'DB設定(clsTABLE等) 
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        ' All table objects and gFrmMs_Get share the one connection chosen above.
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate
        gobjMaker.mcnnMate = gobjCommDB.mcnnMate
        gobjClass.mcnnMate = gobjCommDB.mcnnMate
        gobjHinban.mcnnMate = gobjCommDB.mcnnMate
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate

        ' The table objects also get the common object that holds that connection and the
        ' settings.
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjSyohn.mobjcommDB = gobjCommDB
        gobjSiire.mobjcommDB = gobjCommDB
        gobjMaker.mobjcommDB = gobjCommDB
        gobjClass.mobjcommDB = gobjCommDB
        gobjHinban.mobjcommDB = gobjCommDB

        '開始時間取得
        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate fills mintSYSDATE and mintSYSDATE_Time, so it must run before these reads.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '初期設定項目の取得
        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        ' The settings are copied once into globals, and only the operator, operator level and
        ' last CSV write path are saved back on close.
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni週開始曜日 = gobjCommDB.Xml初期設定.Xml週開始曜日
        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage
        gintIniDMType = gobjCommDB.Xml初期設定.XmlDMType

        '初期設定 商品変換部門分類 SNT連動
        gintSyohnTenpoLock = 0
        ' Looks up the row for this company with main key 999 and sub key 40. If it is found, its
        ' VALUE1 becomes the lock value. Otherwise the lock stays at the 0 set above.
        With gobjSName
            .mudtSNAME(0).mintKAISYA = gintIni会社      '会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 40
            If .fncその他名_get = True Then gintSyohnTenpoLock = .mudtSNAME(0).mdecVALUE1
        End With
        ' The product object gets the same lock value.
        gobjSyohn.mintSyohnTenpoLock = gintSyohnTenpoLock

        'コマンドライン退避
        mstrCommand = Command()

        ' The screen definition is read before the combo boxes are filled.
        subXml_画面定義_Read()
        subCboデータ設定()

        ' In owner-draw mode the tab headers are painted by TabCon_Draw, which is attached on the
        ' next line.
        Tab選択.DrawMode = TabDrawMode.OwnerDrawFixed
        AddHandler Tab選択.DrawItem, AddressOf TabCon_Draw
    End Sub

End Class
