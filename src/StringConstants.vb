' Names the integer ids of the English strings in the resource table; each translation sits at the
' same id plus a language offset. Callers load a caption by adding that offset, such as LangID in
' SetLanguageDialog, before calling LoadResString, so each id must match its resource entry
' exactly. Ids 1000 to 1090 form one unbroken run of Integer constants. The e-mail alert and unit
' ids start at 1115 and are typed Short. No constant here uses 1091 to 1114.
Option Strict Off
Option Explicit On
Module StringConstants

    ' Strings 1060  to 1069 are relegated to the resource file so
    ' that one could easily enough translate the program.
    'Constants for main console menu

    Public Const constOptions As Integer = 1000
    ''' <summary>
    ''' Ids rise by exactly one per constant through 1090, so inserting a string in the middle would
    ''' shift every later resource entry.
    ''' </summary>
    Public Const constHelp As Integer = 1001
    Public Const constOutsideData As Integer = 1002
    Public Const constTemperature As Integer = 1003
    Public Const constDewPoint As Integer = 1004
    Public Const constHumidity As Integer = 1005
    Public Const consthigh As Integer = 1006
    Public Const constLow As Integer = 1007
    Public Const constBearing As Integer = 1008
    Public Const constInsideData As Integer = 1009
    Public Const constChangetoimage As Integer = 1010
    Public Const constChangetochart As Integer = 1011
    Public Const constRefresh As Integer = 1012
    Public Const constTemperaturessince As Integer = 1013
    Public Const constinside As Integer = 1014
    Public Const constoutside As Integer = 1015
    Public Const constBarometricpressuretrend As Integer = 1016
    Public Const constCurrent As Integer = 1017
    Public Const constSealevel As Integer = 1018
    Public Const constWindData As Integer = 1019
    Public Const constWindSpeed As Integer = 1020
    Public Const constWindChill As Integer = 1021
    Public Const constAveSpeed As Integer = 1022
    Public Const constMaxGust As Integer = 1023
    Public Const constRainSince As Integer = 1024
    Public Const constCurrentRate As Integer = 1025
    Public Const constYesterday As Integer = 1026
    Public Const constTotalAmount As Integer = 1027
    Public Const constForcast As Integer = 1028
    Public Const constWindSpeedssince As Integer = 1029
    Public Const constWindBearing As Integer = 1030
    Public Const constGust As Integer = 1031
    Public Const constLastupdateon As Integer = 1032
    Public Const constAbout As Integer = 1033
    Public Const constChangeCOMport As Integer = 1034
    Public Const constResetData As Integer = 1035
    Public Const constSetupwebimage As Integer = 1036
    Public Const constSettemperatureandspeed As Integer = 1037
    Public Const constSavesessiondata As Integer = 1038
    Public Const constShowbytedata As Integer = 1039
    Public Const constExit As Integer = 1040

    ''' <summary>
    ''' These are three consecutive sensor caption ids, 1041 to 1043, one per sensor.
    ''' </summary>
    Public Const constSensor1 As Integer = 1041
    Public Const constSensor2 As Integer = 1042
    Public Const constSensor3 As Integer = 1043


    ''' <summary>
    ''' The mph and kph wind speed captions sit side by side at 1044 and 1045, ahead of the maximum
    ''' gust caption.
    ''' </summary>
    Public Const constWindSpeedmph As Integer = 1044
    Public Const constWindSpeedkph As Integer = 1045
    Public Const constMaxWindGust As Integer = 1046

    ''' <summary>
    ''' There are thirteen force captions, 1047 to 1059, in order of force number. The caption for
    ''' force n is therefore constForce0 + n; for force 7 that is 1047 + 7 = 1054, which is
    ''' constForce7.
    ''' </summary>
    Public Const constForce0 As Integer = 1047
    Public Const constForce1 As Integer = 1048
    Public Const constForce2 As Integer = 1049
    Public Const constForce3 As Integer = 1050
    Public Const constForce4 As Integer = 1051
    Public Const constForce5 As Integer = 1052
    Public Const constForce6 As Integer = 1053
    Public Const constForce7 As Integer = 1054
    Public Const constForce8 As Integer = 1055
    Public Const constForce9 As Integer = 1056
    Public Const constForce10 As Integer = 1057
    Public Const constForce11 As Integer = 1058
    Public Const constForce12 As Integer = 1059
    ''' <summary>
    ''' The run continues unbroken from here to 1090. The dialog buttons use constOK at 1065 and
    ''' constCancel at 1066.
    ''' </summary>
    Public Const constWMR918968WeatherMachine As Integer = 1060
    Public Const constVersion2 As Integer = 1061
    Public Const constFormoreinfo As Integer = 1062
    Public Const constResyncwithCOMport As Integer = 1063
    Public Const constPleasenoteitsometimestakes30 As Integer = 1064
    Public Const constOK As Integer = 1065
    Public Const constCancel As Integer = 1066
    Public Const constResetDataMenu As Integer = 1067
    Public Const constResetinside As Integer = 1068
    Public Const constResetoutside As Integer = 1069
    Public Const constResetmaximumwindgust As Integer = 1070
    Public Const constWebaddressleftimage As Integer = 1071
    Public Const constWebaddressrightimage As Integer = 1072
    Public Const constMeasurestandard As Integer = 1073
    Public Const constSpeed As Integer = 1074
    Public Const constmph As Integer = 1075
    Public Const constkph As Integer = 1076
    Public Const constTemperatureLabel As Integer = 1077
    Public Const constFarenheit As Integer = 1078
    Public Const constCelcius As Integer = 1079
    Public Const constThisappearstobethefirsttime As Integer = 1080
    Public Const constisunavailable As Integer = 1081
    Public Const constTheCOMportnumber As Integer = 1082
    Public Const constUnexpectederror As Integer = 1083
    Public Const constRestore As Integer = 1084
    Public Const constUnabletoopenthesavefile As Integer = 1085
    Public Const constisalreadyopen As Integer = 1086
    Public Const constURLLocation As Integer = 1087
    ''' <summary>
    ''' SetLanguageDialog loads these three radio captions with the LangID offset. The French text
    ''' of the French button, for example, is 1090 + 1000 = 2090.
    ''' </summary>
    Public Const constEnglishRadio As Integer = 1088
    Public Const constGermanRadio As Integer = 1089
    Public Const constFrenchRadio As Integer = 1090


    'Constants for e-mail alert string
    Public Const constWeatherMachineEMailAlert As Short = 1115
    ''' <summary>
    ''' These alert phrase ids, 1115 to 1120, are Short, whose maximum of 32767 comfortably holds
    ''' them.
    ''' </summary>
    Public Const constTheFollowingCondition As Short = 1116
    Public Const constof As Short = 1117
    Public Const constwas As Short = 1118
    Public Const constand As Short = 1119
    Public Const constUnableSendMail As Short = 1120

    'Units and units of measure
    Public Const constmm As Short = 1121
    ''' <summary>
    ''' Ten unit-of-measure ids follow, 1121 to 1130. They are contiguous, so the last, constmmHg,
    ''' is 1121 + 9.
    ''' </summary>
    Public Const constcm As Short = 1122
    Public Const constinch As Short = 1123
    Public Const consthr As Short = 1124
    Public Const constms As Short = 1125
    Public Const constknots As Short = 1126
    Public Const constmb As Short = 1127
    Public Const consthPa As Short = 1128
    Public Const constinHg As Short = 1129
    Public Const constmmHg As Short = 1130
End Module
