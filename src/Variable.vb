''' <summary>
''' Holds program-wide state: the era table that fnc_RekiHyo_Read fills and the date converters
''' read, a form-name string, and fixed layout sizes in twips, colours, fonts and captions used by
''' the forms.
''' </summary>
Module Variable

    Public g_strForm_Name As String

    ''' <summary>
    ''' The era arrays share one index per table row and stay Nothing until the table is read; the
    ''' range array has one entry fewer.
    ''' </summary>
    Public ga_strSeireki() As String        '西暦変換データ
    Public ga_strGengo() As String          '和暦変換データ
    Public ga_strKanryaku() As String       '和暦変換データ(簡略用) 2016/10/20
    Public ga_strGenCode() As String        '元号コードデータ
    Public ga_strHani() As String           '元号範囲の変換データ

    ''' <summary>
    ''' In twips.
    ''' </summary>
    Public Const conFORM_WIDTH As Short = 15600   'フォーム幅(15600)
    Public Const conFORM_HEIGHT As Short = 11100   'フォーム高さ
    Public Const conPlblBColor As Integer = &H8000000F 'ﾗﾍﾞﾙｺﾝﾄﾛｰﾙ背景色:ｸﾞﾚｰ
    Public Const conPTxtBColor As Integer = &H80000005 'ﾃｷｽﾄﾎﾞｯｸｽの背景色:白
    Public Const conPlblHeight As Short = 375   '大見出し(市税)の高さ
    Public Const conPtxtHeight As Short = 375   '大見出し(市税)の高さ
    Public Const conTlblWidth As Short = 1590  '大見出しラベルの幅
    Public Const conCMD_WIDTH As Short = 1100   'コマンドボタン横
    Public Const conCMD_WIDTH2 As Short = 1200   'コマンドボタン横
    Public Const conCMD_HEIGHT As Short = 500 'コマンドボタン縦の大きさ
    Public Const conCMD_HEIGHT2 As Short = 380  'コマンドボタン縦の大きさ
    Public Const conFRA_HEIGHT As Short = 600   'フレーム縦の大きさ
    Public Const conFRA_OUT_WIDTH As Short = 15420 ' フレーム横の大きさ
    Public Const conFRA_TOP As Short = 0        '調定年度フレームTOP
    Public Const conFRA_OUT_LEFT As Short = 40   'フレームLeft位置

    Public Const conFONT_MSGOTHIC As String = "ＭＳ ゴシック" '文字の種類
    Public Const conFONT_SIZE10 As String = "10"      '文字の大きさ:10
    Public Const conFONT_SIZE12 As String = "12"      '文字の大きさ:12
    Public Const conSYURYO As String = "閉じる"    '終了コマンドボタンキャプション
    ''' <summary>
    ''' Digits only, in the form fnc_FilterKey expects for its character list.
    ''' </summary>
    Public Const conNUMERIC As String = "1234567890"   '数値ｷｰ

End Module
