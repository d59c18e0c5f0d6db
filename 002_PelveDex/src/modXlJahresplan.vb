' Holds the shared state of a yearly planner for Excel: display settings, color tables, naming
' constants and the holiday and vacation tables. FeiertageLaden fills arrFeiertage for one country
' and year from an INI file read through the Feiertage helpers. FerienLaden fills arrFerien from a
' text resource chosen per country. Both replace the module arrays in place, so callers read them
' afterwards through the matching counters. DaysOfMonth supplies month lengths.
Imports AddinExpress.MSO
Imports ComponentFactory.Krypton.Toolkit
Imports Excel = Microsoft.Office.Interop.Excel

Module modXlJahresplan

' ================================================================================================
'  TYPES & ENUMS
' ================================================================================================

    Public Structure tFeiertage
        Dim Land As String
        Dim Bundesland As String
        Dim Bezeichnung As String
        Dim Termin As String
    End Structure
    
    Public Structure tFerien
        Dim Land As String
        Dim Bundesland As String
        Dim Bezeichnung As String
        Dim Termine As String
    End Structure
    
    ''' <summary>
    ''' A single shared tSettings value; its Font fields start as Nothing and its Color fields as
    ''' Color.Empty until they are assigned.
    ''' </summary>
    Public CurrSettings As tSettings
    ''' <summary>
    ''' Both arrays are filled from index 1, and slot 0 stays empty. cntFeiertage equals the upper
    ''' bound of arrFeiertage, and cntFerien that of arrFerien: blank lines of the vacation text are
    ''' not counted.
    ''' </summary>
    Public arrFerien() As tFerien
    Public cntFerien As Integer
    Public arrFeiertage() As tFeiertage
    Public cntFeiertage As Integer
    
    Public Structure tSettings
        
        ' General
        Dim ThemeMainIdx As Integer
        Dim BaseFont As String
        
        ' Main Heading
        Dim Heading As Boolean
        Dim HeadingText As String
        Dim HeadingFont As Font
        Dim HeadingFore As Color
        Dim HeadingBack As Color
        
        ' Entries (any day)
        Dim RedLetterDays As Boolean
        Dim EntryFont As Font
        Dim EntryFore As Color
        Dim EntryBack As Color
        Dim Holidays As Boolean
        Dim HolidaysBack As Color
        
        ' mark calendar days
        Dim MarkDays As Boolean
        Dim strDays As String
        
        ' Sa - weekend color
        Dim SaFont As Font
        Dim SaFore As Color
        Dim SaBack As Color
        
        ' So - weekend color
        Dim SoFont As Font
        Dim SoFore As Color
        Dim SoBack As Color
        
        ' Day font (MoFr only)
        Dim MoFrFont As Font
        Dim MoFrFore As Color
        Dim MoFrBack As Color
        
    End Structure
    
' ================================================================================================
'  CONSTANTS & VARIABLES
' ================================================================================================

    ' XlThemeColor
    Public Const xlThemeColorDark1 As Integer = 1
    Public Const xlThemeColorLight1 As Integer = 2
    Public Const xlThemeColorDark2 As Integer = 3
    Public Const xlThemeColorLight2 As Integer = 4
    Public Const xlThemeColorAccent1 As Integer = 5
    Public Const xlThemeColorAccent2 As Integer = 6
    Public Const xlThemeColorAccent3 As Integer = 7
    Public Const xlThemeColorAccent4 As Integer = 8
    Public Const xlThemeColorAccent5 As Integer = 9
    Public Const xlThemeColorAccent6 As Integer = 10

    ' XlPattern Linear Gradient
    Public Const xlPatternLinearGradient As Integer = 4000
    
    '--- Names & Titles ---------------------------------------------------------
    Public Const txtApp As String = "DranoNia"
    Public Const txtSect As String = "XlJahresplan"
    Public Const txtVers As String = "v3.00"

    '--- Different Texts depending on Application ---
    Public Const txtTitel_0 As String = "DranoNia Jahresplan"
    Public Const txtTitel_1 As String = "DranoNia Jahresplan"
    Public txtTitel As String

    Public Const txtProgName_0 As String = "Jahresplan"
    Public Const txtProgName_1 As String = "Jahtresplan"
    Public txtProgName As String

    Public Const txtProdCodeSingle As String = "xl-jahresplan"
    Public Const txtProdCodeNet As String = "xl-jahresplan-net"
    Public Const txtProdCodePro As String = "xl-jahresplan-pro"
    
    '--- for Reminder-Slot-ID ---
    Public Const txtMailSlotID As String = "XlJahresplan"
    
    '--- for DocVars etc. ---
    Public Const DocVarName As String = "PJPTS"
       
    '--- Different Commandbar-Text depending on Application
    Public Const txtCmdBar_0 As String = "DranoNia Jahresplan"
    Public Const txtCmdBar_1 As String = "DranoNia Jahresplan"
    Public txtCmdBar As String

    '--- Files ---
    Public Const DATFile As String = ""
    Public Const LOGFile As String = "ErrorLOG.txt"
    Public Const LICFile As String = "obvato xl-jahresplan.lic"
    Public Const INIFile As String = "Feiertage.ini"

    Public Const HasProVers As Boolean = False
    
    Public DOCFile As String

    ' Quick Access Color Grid and Calculated Colors by V and S
    Public gstrAppName As String = "Excel"
    Public gobjExcel As Excel.Application
    ''' <summary>
    ''' Upper bounds of 10 and 6 give an 11 by 7 grid indexed from 0.
    ''' </summary>
    Public arrTColors(10, 6) As tColorData
    
    Public frmLICCheck As frmLicense
    
    ' ImageList for colors
    Public ilXlColors As ImageList = New ImageList()
    
    Public hWndExcelMain As IntPtr

' ================================================================================================
'  Read Feiertage.ini
' ================================================================================================
Public Sub FeiertageLaden(strLand As String, intYear As Integer)

    Dim lngIdx As Integer
    Dim arrINICodes As Object = Nothing
    Dim strDatum As String
    Dim strTemp() As String

    On Error Resume Next
    ' A year of 0 leaves both the holiday table and the INI path as they were.
    If intYear = 0 Then Exit Sub
    
    Feiertage.strINIPath = modZenroRel.AppDataPath() & INIFile

    ' When the file is missing, the path is cleared and the routine returns before the Erase
    ' below, so arrFeiertage keeps its previous entries.
    If Dir(Feiertage.strINIPath) = "" Then
        modMsgBoxExInpBoxEx.MsgBoxEx("Konfigurationsdatei für Feiertage nicht gefunden, Funktion nicht nutzbar...", _
                 Nothing, modMsgBoxExInpBoxEx.eIcons.vbExclamation, 0, 0, False, "Hinweis:", "", "Diese Meldung nicht mehr anzeigen")
        Feiertage.strINIPath = ""
        Exit Sub
    End If

    Erase arrFeiertage
    cntFeiertage = 0
    ' Resets to the single unused slot before any codes are read, so a country without entries
    ' ends with cntFeiertage at 0.
    ReDim arrFeiertage(cntFeiertage)

    '--- Use from INI or external File ---
    Feiertage.ReadINICode(strLand, arrINICodes, 0)

    '--- Check Laneinstellungen ---
    If arrINICodes(0) <> "" Then
    
        '--- Split ---
        Feiertage.SplitINICode(arrINICodes, intYear)
        
        '--- Sort Feiertage by Datum ---
        Feiertage.ShellSort2DArray(arrINICodes, 1, False)
    
        '--- Filter by Date
        For lngIdx = 0 To UBound(arrINICodes)
    
            ' The rows arrive split for intYear and sorted on column 1, so arrFeiertage keeps that
            ' order. strTemp is rebuilt for each row and joined without a separator, so the dots
            ' come from elements 1 and 3.
            ReDim strTemp(4)
            ' Column 1 is read with its first two characters as the month and its last two as the
            ' day, and they are reversed into day.month.year. A value starting "03" and ending
            ' "17" gives "17.03." followed by intYear as text.
            strTemp(0) = Right(arrINICodes(lngIdx, 1), 2)
            strTemp(1) = "."
            strTemp(2) = Left(arrINICodes(lngIdx, 1), 2)
            strTemp(3) = "."
            strTemp(4) = intYear
            strDatum = Join(strTemp, "")
            
            cntFeiertage = cntFeiertage + 1
            ReDim Preserve arrFeiertage(cntFeiertage)
            With arrFeiertage(cntFeiertage)
                .Land = strLand
                ' Every entry from this routine gets Bundesland "*" together with the country code
                ' passed in.
                .Bundesland = "*"
                .Bezeichnung = arrINICodes(lngIdx, 0)
                .Termin = strDatum
            End With
        Next lngIdx
        
    End If
        
End Sub

Public Sub FerienLaden(strLand As String)

    Dim strTemp As String
    Dim lngCnt  As Integer
    Dim cntIdx  As Integer
    Dim varIdx  As Object
    Dim arrREF As Object
    Dim strLocFerien As String = ""

    On Error Resume Next
    
    ' Only DE, AT and CH have a resource. Any other code leaves the text empty, which splits into
    ' one blank line and ends with cntFerien at 0.
    Select Case strLand
           Case "DE"
                strLocFerien = My.Resources.Ferien_DE
           Case "AT"
                strLocFerien = My.Resources.Ferien_AT
           Case "CH"
                strLocFerien = My.Resources.Ferien_CH
    End Select
    
    varIdx = Split(strLocFerien, vbCrLf)
    ' The array is first sized to the raw line count, an upper limit for the entries, because each
    ' stored entry uses one line.
    cntFerien = UBound(varIdx) + 1

    ' Erase followed by ReDim discards all previous entries, so a second call replaces the table
    ' instead of appending to it.
    Erase arrFerien
    ReDim arrFerien(cntFerien)
    
    For lngCnt = 1 To cntFerien
        
        strTemp = Trim(varIdx(lngCnt - 1))
        ' Blank lines, such as one after a trailing line break, are skipped and use up no index.
        If strTemp = "" Then Continue For
        
        ' Each line holds four fields separated by "|", stored into Land, Bundesland, Bezeichnung
        ' and Termine in that order.
        arrREF = Split(strTemp, "|")
        
        ' cntIdx starts at the Integer default of 0, so the first entry lands in slot 1.
        With arrFerien(cntIdx + 1)
            .Land = arrREF(0)
            .Bundesland = arrREF(1)
            .Bezeichnung = arrREF(2)
            .Termine = arrREF(3)
        End With
        
        cntIdx = cntIdx + 1
        
    Next

    ' Trims to the number of stored entries, which the callers then count up to.
    ReDim Preserve arrFerien(cntIdx)
    cntFerien = cntIdx
    
End Sub

Public Function DaysOfMonth(ByVal vDate As Date) As Byte
    ' The length is the day count from the first of the month to the first of the next month, so
    ' February of a leap year gives 29. The result, 28 to 31, fits in a Byte.
    DaysOfMonth = DateDiff("d", DateSerial(Year(vDate), Month(vDate), 1), _
                  DateAdd("m", 1, DateSerial(Year(vDate), Month(vDate), 1)))
End Function
    
Public Structure tColorData
    Dim clrRGB As Integer
    Dim H As Integer
    Dim S As Integer
    Dim L As Integer
    Dim TC As Integer
    Dim TS As Double
End Structure

End Module
