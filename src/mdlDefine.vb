' Defines program-wide constants and shared state: delimiters, relative folder and file names,
' table and column names for lookup data, five-character status codes, flag values, and public
' variables that hold a settings object and loaded tables. A Module's members are shared and need
' no qualifier, so any file in the project can use them by name. The object variables stay Nothing
' until some code assigns them. The column-name arrays are filled when the module is first used.
' Option Strict On rejects implicit narrowing conversions and late binding throughout this file.
Option Strict On

Module mdlDefine

    Public Const DELIMITCOM As String = ","
    Public Const DELIMITSEMI As String = ";"
    ''' <summary>
    ''' This is the full-width dash character, not the ASCII hyphen, so comparing it with "-" will
    ''' not match.
    ''' </summary>
    Public Const STRHIFUN As String = "－"

    ''' <summary>
    ''' Each path starts with a backslash, so it is meant to be appended to a directory with no
    ''' trailing separator. The "\..\" part climbs one level above that directory.
    ''' </summary>
    Public Const INIFILENAME As String = "\hj_hf.ini"
    Public Const PATH_MASTER As String = "\..\TABLE\"
    Public Const PATH_DATA As String = "\..\DATA\"
    Public Const PATH_ERRMSG As String = "\..\ERR_MSG\"

    Public Const SYSTEMABBR As String = "HJ_"
    Public Const ATTACHFILENAME As String = "_TenpuData.txt"
    Public Const SURVEYFILENAME As String = "_CyosaData.txt"

    Public Const FILE_CALENDER As String = "calender_info.txt"
    Public Const TBL_CALENDER As String = "CALENDER"
    Public Const FILE_ASSOC As String = "HJ_kumiai_info.txt"
    Public Const TBL_ASSOC As String = "ASSOCIATION"
    Public Const FILE_ERRATTACH As String = "HJ_Err_Tenp.txt"
    Public Const FILE_ERRSURVEY As String = "HJ_Err_Data.txt"
    Public Const FILE_ACCEPT As String = "承認番号_承認期限.txt"
    Public Const FILE_CODE As String = "HJ_code_info.txt"
    Public Const DATASET_CODE As String = "CODE"
    Public Const TBL_PREFECTURE As String = "prefecture_cd"
    Public Const TBL_APPDIVISION As String = "application_kbn"
    Public Const TBL_DATAGETDIVISION As String = "data_get_kbn"
    Public Const TBL_BUSINESSCONDITION As String = "bus_category_cd"
    Public Const TBL_SEX As String = "sex"
    Public Const TBL_INSUREDDIVISION As String = "insured_kbn"
    Public Const TBL_CAREINSURANCE As String = "kaigo_hkn"
    Public Const TBL_CAREINSURANCEEXCEPT As String = "kaigo_jyogai_cd"
    Public Const TBL_CAREDIVISION As String = "care_kbn"
    Public Const TBL_BASEINCOME As String = "kijun_shinsei"
    Public Const TBL_BEFOREINSURANCE As String = "bef_med_insurance"
    Public Const TBL_AFTERINSURANCE As String = "aft_med_insurance"
    Public Const TBL_LISTDIVISION As String = "lst_kbn"
    Public Const TBL_MANAGEDIVISION As String = "management_kbn"
    Public Const TBL_DEPENDNUMBER As String = "depend_num"
    Public Const TBL_KINSHIPDIVISION As String = "kinship_kbn"
    Public Const TBL_HEALTHAGEFLAG As String = "health_aged_flg"
    Public Const TBL_QUALIFYTIMEDIVISION As String = "qualify_time_kbn"
    Public Const TBL_STARTDEPENDDIVISION As String = "start_depend_kbn"
    Public Const TBL_STARTDEPENDTYPE As String = "start_depend_type"
	Public Const TBL_TYPECODE As String = "type_cd"
	Public Const TBL_QUESTIONNAIREFLAG As String = "questionnaire_flg"
    Public Const TBL_DEPENDSPOUSEFLAG As String = "depend_spouse_flg"
    Public Const TBL_CONDITIONFLAG As String = "condition_flg"
    Public Const TBL_CREATEDIVISION As String = "create_kbn"
    Public Const TBL_ERRORDIVISION As String = "err_kbn"
    Public Const TBL_RETURNDIVISION As String = "return_kbn"
    Public Const TBL_CONDITIONDIVISION As String = "jotai_kbn"
    Public Const TBL_USEDIVISION As String = "riyou_cmb"
    Public Const TBL_STANDARDREWARDMONTHLYDIVISION As String = "standard_reward_monthly"
    Public Const TBL_PART As String = "part_kbn"
    Public Const TBL_SURVEY As String = "Tyousahyou"
    Public Const TBL_ATTACH As String = "Tenpuhyou"
    Public Const TBL_ERRORLIST As String = "ErrorList"
    Public Const TBL_PAGENOW As String = "pageNumber"
    Public Const TBL_PAGETOTAL As String = "TotalPageCount"
    Public Const TBL_LIMITDATE As String = "Kigen"
    Public Const TBL_APPROVENO As String = "ShouninNo"

    ''' <summary>
    ''' These are kept as strings so the leading zeros survive. "00000" parsed as a number would
    ''' become 0 and stop matching text read back as "00000".
    ''' </summary>
    Public Const ERRTYPE_ERROR As String = "11110"
    Public Const ERRTYPE_CAUTION As String = "22220"
    Public Const ERRTYPE_MAXERROR As String = "99990"
    Public Const ERRTYPE_NORMAL As String = "00000"

    ''' <summary>
    ''' The message flags and member types reuse the same values "1" and "2". A bare value therefore
    ''' cannot tell which group it came from.
    ''' </summary>
    Public Const strMsgFlg1 As String = "1"
    Public Const strMsgFlg2 As String = "2"
    Public Const strMemType01 As String = "1"
    Public Const strMemType02 As String = "2"

    ''' <summary>
    ''' These fields are Nothing until assigned, so reading them before loading throws a
    ''' NullReferenceException.
    ''' </summary>
    Public clsMyIni As clsKumiaiIni
    Public dtCalender As DataTable
    Public dtAssoc As DataTable
    Public dsCode As DataSet
    Public htbAccept As Hashtable
    ''' <summary>
    ''' These are arrays because a VB Const cannot hold an array. As public fields, their elements
    ''' can still be changed by any code.
    ''' </summary>
    Public cols_calender() As String = {"mas_calendar_id", "input_cd", "output_cd", "era_name", _
        "short_era_name", "start_date", "end_date", "chg_year"}
    Public cols_assoc() As String = {"assoc_cd", "assoc_name"}
    Public cols_accept() As String = {"accept_cd", "accept_period"}
    Public cols_code() As String = {"output_cd", "cd_jp_name1", "cd_jp_name2", "chg_year"}

End Module
