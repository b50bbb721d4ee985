Option Explicit On

Imports Oracle.DataAccess.Client

''' <summary>
''' H0561KC 商品抽出 共通定義 (グローバル変数) と起動処理
''' </summary>
Module modH0561KC

#Region "<< 構造体 >>"
    '画面項目定義
    Public Structure 項目Data
        Public mstrName As String
        Public mintFlag As Integer
        Public mintKey As Integer
        ''' <summary>
        ''' ProductSearchForm's calendar first sets its Top and Left from these values, then moves
        ''' it under the date field. For example, PosX 100 gives Left 345 for a From date and 513
        ''' for a To date.
        ''' </summary>
        Public mintPosX As Integer
        Public mintPosY As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mintOrder As Integer
        Public mintNoteFlag As Integer
        Public mstrNoteContents As String
        Public mintToTxtFlag As Integer
        ''' <summary>
        ''' Items holding text codes use these trimmed strings. Numeric items use mlngInitFrom and
        ''' mlngInitTo, and date items store yyyymmdd as a number.
        ''' </summary>
        Public mstrInitFrom As String
        Public mstrInitTo As String
        Public mlngInitFrom As Long
        Public mlngInitTo As Long
        Public mintNnsMaxByte As Integer
        Public mintCopyFlag As Integer
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

    'チェックボックス・ラジオボックス定義
    Public Structure ボックス項目Data
        ''' <summary>
        ''' Each of the six slots repeats the same five fields: a Boolean flag, X and Y, a caption,
        ''' and a checked state.
        ''' </summary>
        Public mintFlag As Integer
        Public mstrGbxNm As String
        Public mintLocationX As Integer
        Public mintLocationY As Integer
        Public mintSizeWidth As Integer
        Public mintSizeHeight As Integer
        Public mblnchkNm1Flag As Boolean
        Public mintchkNm1_X As Integer
        Public mintchkNm1_Y As Integer
        Public mstrchkNm1 As String
        Public mblnchkNm1_Chk As Boolean
        Public mblnchkNm2Flag As Boolean
        Public mintchkNm2_X As Integer
        Public mintchkNm2_Y As Integer
        Public mstrchkNm2 As String
        Public mblnchkNm2_Chk As Boolean
        Public mblnchkNm3Flag As Boolean
        Public mintchkNm3_X As Integer
        Public mintchkNm3_Y As Integer
        Public mstrchkNm3 As String
        Public mblnchkNm3_Chk As Boolean
        Public mblnchkNm4Flag As Boolean
        Public mintchkNm4_X As Integer
        Public mintchkNm4_Y As Integer
        Public mstrchkNm4 As String
        Public mblnchkNm4_Chk As Boolean
        Public mblnchkNm5Flag As Boolean
        Public mintchkNm5_X As Integer
        Public mintchkNm5_Y As Integer
        Public mstrchkNm5 As String
        Public mblnchkNm5_Chk As Boolean
        Public mblnchkNm6Flag As Boolean
        Public mintchkNm6_X As Integer
        Public mintchkNm6_Y As Integer
        Public mstrchkNm6 As String
        Public mblnchkNm6_Chk As Boolean
    End Structure

    'コマンドライン定義
    Public Structure CommandData
        Public mstrCommand As String
    End Structure

    '項目Index
    Public Enum enum項目Index
        ''' <summary>
        ''' Values are item numbers in gudt項目Data, not a sequence. Item n uses text boxes 2n-1 and
        ''' 2n, so item 13 uses boxes 25 and 26.
        ''' </summary>
        CL_JN10_DAI_01_CD = 5       'クラス
        CL_JN14_DAI_03_CD = 13      'カラー
        CL_JN14_DAI_06_CD = 14      'サイズ
    End Enum
#End Region

#Region "<< 画面定義 >>"
    ''' <summary>
    ''' Must not exceed the upper bound of gudt項目Data. The screen set-up loops 1 To this value, so
    ''' item 21 fills boxes 41 and 42, the last slots of gcntTextBox.
    ''' </summary>
    Public gintMax項目 As Integer = 21
    ''' <summary>
    ''' A VB array declared with (21) has 22 elements, 0 to 21. The item loop starts at 1, so
    ''' element 0 is not used by it.
    ''' </summary>
    Public gudt項目Data(21) As 項目Data
    Public gudtチェックボックス項目Data(2) As ボックス項目Data
    Public gudtラジオボックス項目Data(3) As ボックス項目Data
    Public gudtCommandData(5) As CommandData
    Public gcntTextBox(42) As NnsTextBox.NnsTextBox
    ''' <summary>
    ''' Indexed by function-key number. The screen sets keys 1, 3, 11, 12, 13 and 17 before applying
    ''' the flags to the bottom buttons.
    ''' </summary>
    Public gFkey(24) As Boolean
    Public gconCONTROL As Control
    Public gblnChk_Cancel As Boolean
    Public gblnERR_On As Boolean
    Public gblnFromTo As Boolean
    Public gstrFreeCodeName(2) As String
#End Region

#Region "<< プログラム情報・初期設定 >>"
    Public gstrPGMID As String = "H0561KC"
    Public gstrVER As String
    Public gstrAPL_PATH As String
    Public gHeaderTitle As String
    Public gstrPrinterNm As String

    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    ''' <summary>
    ''' 99999 leaves the store range open. Any other value fixes both From and To to that store and
    ''' disables store entry.
    ''' </summary>
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIni週開始曜日 As Integer
    Public gintIniTotalPage As Integer
    Public gintIniDMType As Integer

    Public gint処理 As Integer
    ''' <summary>
    ''' A value of 1 forces the store range to 0 to 0 and hides every store control. This takes
    ''' priority over gintIni処理店舗.
    ''' </summary>
    Public gintSyohnTenpoLock As Integer
    ''' <summary>
    ''' The value is read as yyyymmdd, formatted with 0000/00/00 and passed to CDate as the calendar
    ''' fallback. It must therefore form a real date, or CDate throws.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
#End Region

#Region "<< オブジェクト >>"
    Public gobjCommDB As clsCommDB.mclsCommDB
    Public gobjTenpo As clsTENPO.mclsTENPO
    Public gobjTanto As clsTANTO.mclsTANTO
    Public gobjSName As clsSNAME.mclsSNAME
    Public gobjBumon As clsBUMON.mclsBUMON
    Public gobjSyohn As clsSYOHN.mclsSYOHN
    Public gobjSiire As clsSIIRE.mclsSIIRE
    Public gobjMaker As clsMAKER.mclsMAKER
    Public gobjClass As clsCLASS.mclsCLASS
    Public gobjHinban As clsHINBAN.mclsHINBAN
    ''' <summary>
    ''' Only one instance exists. Its ShowDialog clears the previous entry every time it is shown.
    ''' </summary>
    Public gobjPassWord As FrmPassWord
    Public gFrmMs_Get As frmMASTER_GET.mfrmMASTER_GET
    Public gFrm商品抽出一覧 As Frm商品抽出一覧_KC.mFrm商品抽出一覧_KC

    ''' <summary>
    ''' The connection is created with no connection string, so one must be set before it is opened.
    ''' </summary>
    Public gcnnMate As OracleConnection
    Public gcmdMate As OracleCommand
    Public gDBTable As DataTable
    ''' <summary>
    ''' Cleared, not recreated, when the screen is reset, so any columns it already has are kept.
    ''' </summary>
    Public gdtbSYOHN As DataTable
    ''' <summary>
    ''' These tables start without columns. The screen's name loaders add CD and NM once, and a
    ''' second Columns.Add of CD would throw.
    ''' </summary>
    Public gdtbTenpo As DataTable
    Public gdtbBumon As DataTable
    Public gdtbSiire As DataTable
    Public gdtbMaker As DataTable
    Public gdtbClass As DataTable
    Public gdtbTanto As DataTable
    Public gdtbHinban As DataTable
    Public gdtbColor As DataTable
    Public gdtbSize As DataTable
    Public gdtbKisetu As DataTable
    Public gdtbMenzei As DataTable
#End Region

#Region "<< 起動処理 >>"
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for dialogs and the clipboard.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' Runs before the form is constructed, so the shared objects and tables are not Nothing
        ' when the form starts using them.
        subオブジェクト生成()
        ' Run returns once ProductSearchForm closes, and then the program ends.
        Application.Run(New ProductSearchForm)
    End Sub

    '---------------------------------------------------------------------------
    ' 機能      : 共通オブジェクト生成
    '
    ' 機能説明  : 画面が使う共通クラス・データテーブルを新しく作成する
    '---------------------------------------------------------------------------
    Public Sub subオブジェクト生成()
        ' Every call replaces all shared objects and tables, dropping loaded rows and any columns
        ' added to the old tables.
        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTenpo = New clsTENPO.mclsTENPO
        gobjTanto = New clsTANTO.mclsTANTO
        gobjSName = New clsSNAME.mclsSNAME
        gobjBumon = New clsBUMON.mclsBUMON
        gobjSyohn = New clsSYOHN.mclsSYOHN
        gobjSiire = New clsSIIRE.mclsSIIRE
        gobjMaker = New clsMAKER.mclsMAKER
        gobjClass = New clsCLASS.mclsCLASS
        gobjHinban = New clsHINBAN.mclsHINBAN
        gobjPassWord = New FrmPassWord
        gFrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
        gFrm商品抽出一覧 = New Frm商品抽出一覧_KC.mFrm商品抽出一覧_KC

        gcnnMate = New OracleConnection
        gcmdMate = New OracleCommand
        gDBTable = New DataTable
        gdtbSYOHN = New DataTable
        gdtbTenpo = New DataTable
        gdtbBumon = New DataTable
        gdtbSiire = New DataTable
        gdtbMaker = New DataTable
        gdtbClass = New DataTable
        gdtbTanto = New DataTable
        gdtbHinban = New DataTable
        gdtbColor = New DataTable
        gdtbSize = New DataTable
        gdtbKisetu = New DataTable
        gdtbMenzei = New DataTable
    End Sub
#End Region

End Module
