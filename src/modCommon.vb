Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Module modCommon

  Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

  Public Declare Sub Sleep Lib "Kernel32" (ByVal dwMilliseconds As Integer)
  Declare Function GetNTuserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

  Declare Function GetFocus Lib "user32.dll" Alias "GetFocus" () As Integer
  Declare Function SetFocusAPI Lib "user32.dll" Alias "SetFocus" (ByVal hwnd As Integer) As Integer

  ''' <summary>
  ''' Field order and sizes follow the native APPBARDATA layout that SHAppBarMessage reads.
  ''' </summary>
  Structure APPBARDATA
    Dim cbSize As Integer
    Dim hwnd As Integer
    Dim uCallbackMessage As Integer
    Dim uEdge As Integer
    Dim rc As RECT
    Dim lParam As Integer
  End Structure

  Declare Function SHAppBarMessage Lib "shell32.dll" (ByVal dwMessage As Integer, ByRef pData As APPBARDATA) As Integer
  Declare Function GetForegroundWindow Lib "user32.dll" () As Integer
  Declare Function GetWindowTextLength Lib "user32.dll" Alias "GetWindowTextLengthA" (ByVal hwnd As Integer) As Integer
  Declare Function GetWindowText Lib "user32.dll" Alias "GetWindowTextA" (ByVal hwnd As Integer, ByVal lpString As String, ByVal nMaxCount As Integer) As Integer


  ''' <summary>
  ''' Field order must stay left, top, right, bottom to match the native RECT.
  ''' </summary>
  Structure RECT
    'This is the RECT structure needed for the API Calls.

    Dim X0 As Integer

    Dim Y0 As Integer

    Dim X1 As Integer
    Dim Y1 As Integer
  End Structure

  ''' <summary>
  ''' This numbering differs from the vbWindow* constants below, where centre is 0, not 4. The two
  ''' sets are not interchangeable.
  ''' </summary>
  Public Enum enumPosition As Byte
    POSITION_TOP_LEFT = 0
    POSITION_TOP_CENTER = 1
    POSITION_TOP_RIGHT = 2
    POSITION_CENTER_LEFT = 3
    POSITION_CENTER = 4
    POSITION_CENTER_RIGHT = 5
    POSITION_BOTTOM_LEFT = 6
    POSITION_BOTTOM_CENTER = 7
    POSITION_BOTTOM_RIGHT = 8
  End Enum

  Public Const ABM_NEW As Short = &H0
  Public Const ABM_REMOVE As Short = &H1
  Public Const ABM_QUERYPOS As Short = &H2
  Public Const ABM_SETPOS As Short = &H3
  Public Const ABM_GETSTATE As Short = &H4
  Public Const ABM_GETTASKBARPOS As Short = &H5
  Public Const ABM_ACTIVATE As Short = &H6
  Public Const ABM_GETAUTOHIDEBAR As Short = &H7
  Public Const ABM_SETAUTOHIDEBAR As Short = &H8
  Public Const ABM_WINDOWPOSCHANGED As Short = &H9

  Public Const ABS_AUTOHIDE As Short = &H1
  Public Const ABS_ALWAYSONTOP As Short = &H2
  Public Const ABS_BOTH As Short = &H3


  Public Const SWP_NOMOVE As Short = &H2
  Public Const SWP_NOSIZE As Short = &H1
  Public Const FLAGS As Short = SWP_NOMOVE Or SWP_NOSIZE

  Public Const HWND_TOPMOST As Short = -1
  Public Const HWND_NOTOPMOST As Short = -2

  ''' <summary>
  ''' Colour values are stored as &amp;HBBGGRR, so the low byte is red. In vbPaleRed, &amp;HC0C0FF
  ''' is the colour with full red.
  ''' </summary>
  Public Const vbPaleGray As Integer = &HE0E0E0
  Public Const vbLightGray As Integer = &HC0C0C0
  Public Const vbDarkGray As Integer = &H808080

  Public Const vbPaleRed As Integer = &HC0C0FF
  Public Const vbLightRed As Integer = &H8080FF
  Public Const vbPaleYellow As Integer = &HC0FFFF
  Public Const vbLightYellow As Integer = &H80FFFF
  Public Const vbPaleGreen As Integer = &HC0FFC0
  Public Const vbLightGreen As Integer = &H80FF80
  Public Const vbPaleCyan As Integer = &HFFFFC0
  Public Const vbLightCyan As Integer = &HFFFF80
  Public Const vbPaleBlue As Integer = &HFFC0C0
  Public Const vbLightBlue As Integer = &HFF8080
  Public Const vbPaleMagenta As Integer = &HFFC0FF
  Public Const vbLightMagenta As Integer = &HFF80FF

  Public Const vbWindowNormal As Short = 0
  Public Const vbWindowMinimized As Short = 1
  Public Const vbWindowMaximized As Short = 2

  '===============================================================================
  ' MOUSE ALIGNMENT CONSTANTS
  '===============================================================================
  Public Const vbWindowCenter As Short = 0
  Public Const vbWindowTopLeft As Short = 1
  Public Const vbWindowTopCenter As Short = 2
  Public Const vbWindowTopRight As Short = 3
  Public Const vbWindowLeftCenter As Short = 4
  Public Const vbWindowRightCenter As Short = 5
  Public Const vbWindowBottomLeft As Short = 6
  Public Const vbWindowBottomCenter As Short = 7
  Public Const vbWindowBottomRight As Short = 8

  '===============================================================================
  ' MOUSE POINTER CONSTANTS
  ' (taken from MS-VB/FORMS2.OLB library)
  '===============================================================================
  Public Const MOUSE_POINTER_DEFAULT As Short = 0 ' Win98, Win95 ICON_ARROW
  Public Const MOUSE_POINTER_ARROW As Short = 1 ' Win98 ICON_ARROW
  Public Const MOUSE_POINTER_CROSSHAIR As Short = 2 ' Win98 ICON_CROSS
  Public Const MOUSE_POINTER_IBEAM As Short = 3 ' Win98 ICON_IBEAM
  Public Const MOUSE_POINTER_ICON_POINTER As Short = 4
  Public Const MOUSE_POINTER_SIZE_POINTER As Short = 5 'Win98 & 95 SIZEALL cross & Alias!!!
  Public Const MOUSE_POINTER_SIZE_NE_SW As Short = 6 ' Win98 ICON_SIZE_NE_SW
  Public Const MOUSE_POINTER_SIZE_N_S As Short = 7 ' Win98 ICON_SIZE_NS
  Public Const MOUSE_POINTER_SIZE_NW_SE As Short = 8 ' Win98 ICON_SIZE_NW_SE
  Public Const MOUSE_POINTER_SIZE_W_E As Short = 9 ' Win98 ICON_SIZE_WE
  Public Const MOUSE_POINTER_UP_ARROW As Short = 10 ' Win98 & 95 ICON_UPARR
  Public Const MOUSE_POINTER_HOURGLASS As Short = 11 ' Win98 ICON_WAIT
  Public Const MOUSE_POINTER_NO_DROP As Short = 12 ' Win98 ICON_NO

  Public Function Abs(ByVal X As Decimal) As Decimal
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function Abs(ByVal X As Double) As Double
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function Abs(ByVal X As Integer) As Integer
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function Abs(ByVal X As Long) As Long
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function Abs(ByVal X As Short) As Short
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function Abs(ByVal X As Single) As Single
    'This function returns the absolute value of x.

    Return System.Math.Abs(X)

  End Function

  Public Function AppData() As String

    Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

  End Function

  Public Function AppHasFocus() As Boolean
    'This function returns the TRUE if the application owns the focus.

    Return (GetFocus() <> 0)

  End Function

  Public Function CancelUnload(ByRef AbortProgram As Boolean) As Boolean
    'This function returns TRUE if AbortProgram is TRUE and the user elects to abort the shutdown procedure.

    Dim Response As Boolean

    CancelUnload = False

    If Not AbortProgram Then Exit Function

    Response = (MsgBox("Are you sure you want to exit the program?", _
                       MsgBoxStyle.Question Or _
                       MsgBoxStyle.YesNo, _
                       "Confirm Exit") = MsgBoxResult.No)

    ' True means the user answered No, so the caller should keep running.
    CancelUnload = Response

  End Function

  Public Function CheckForProcess(ByVal ProcessName As String) As Boolean
    ' This function returns TRUE is ProcessName is running in memory.

    Dim ps As Process()

    Try

      ps = Process.GetProcessesByName(ProcessName)

      ' An empty process array makes ps(0) throw. The Catch turns that into False.
      Return Not (IsNothing(ps(0)))

    Catch ex As Exception

      Return False

    End Try

  End Function

  Public Sub CenterForm(ByRef frm As Form)
    'This function centers FORM in the windows desktop, if it fits..
    'Check to see if form fits, then center horiz and vert.

    Dim X As Integer
    Dim Y As Integer

    ' Uses the primary screen only. Negative offsets are clamped to 0 so that a form larger than
    ' the screen keeps its top-left corner visible.
    X = CInt(((Screen.PrimaryScreen.Bounds.Width - frm.Width) / 2))

    If X < 0 Then X = 0

    Y = CInt(((Screen.PrimaryScreen.Bounds.Height - frm.Height) / 2))

    If Y < 0 Then Y = 0

    frm.DesktopLocation = New Point(X, Y)

  End Sub

  Public Sub ExitProgram(Optional ByVal SaveSettings As Boolean = False)
    'This procedure unloads all forms and exits cleanly.

    ' This assumes that the main form will exit the program when
    ' it gets the terminate event.

    ExitInProgress = True

    ' Each open form is asked once to close; End below ends the program whichever stay open.
    For Each OpenForm As Form In New ArrayList(Application.OpenForms)
      OpenForm.Close()
    Next

    If SaveSettings Then My.Settings.Save()

    End

  End Sub
    Public Function Frac(ByVal X As Single) As Single
        'This function returns the fractional part of x.

        Return X - Fix(X)

    End Function

    Public Function Frac(ByVal X As Double) As Double
        'This function returns the fractional part of x.

        Return X - Fix(X)

    End Function

  ''' <summary>
  ''' Returns "-1" when N is outside 2-36, when BaseN is empty, or when a digit is not valid for
  ''' base N. Example: "1F" in base 16 gives 1 * 16 + 15 = "31".
  ''' </summary>
  Public Function FromBaseN(ByRef BaseN As String, ByRef N As Short) As String
    'This function converts the specified, positive BasenN number to a decimal integer string..
    'Bases 2-36 are supported.
    'Does not handle fractional numbers.

    Const StartValue As Integer = -1

    Dim DigitChar, Remaining As String
    Dim Digit As Short
    Dim Value As Integer
    Dim Flag As Boolean

    FromBaseN = StartValue

    If N < 2 Or N > 36 Then Exit Function

    Remaining = BaseN

    Value = 0

    Flag = True

    Do While Len(Remaining) > 0 And Flag

      DigitChar = Left(Remaining, 1)

      Select Case DigitChar

        Case "0" To "9"
          Digit = CShort(Val(DigitChar))

        Case "A" To "Z"
          Digit = CShort(Asc(DigitChar) - Asc("A") + 10)

        Case Else
          Digit = N

      End Select

      ' A digit must be below N. In base 2, "2" is rejected and the result is reset to "-1".
      If Digit > (N - 1) Then
        FromBaseN = StartValue
        Flag = False
      Else
        Value = N * Value + Digit
        Remaining = Mid(Remaining, 2)
        FromBaseN = Trim(Str(Value))
      End If

    Loop

    Exit Function

  End Function

  Public Function GetActiveWindowTitleText() As String
    'This function gets the title of the currently active application window and returns this value as a string.

    Dim Result As Integer
    Dim hWOwner As Integer
    Dim WOwnerText As String
    Dim titleLength As Integer

    hWOwner = GetForegroundWindow()

    ' One extra character is allowed for the terminating null that GetWindowText writes. It is
    ' trimmed off afterwards.
    titleLength = GetWindowTextLength(hWOwner) + 1

    WOwnerText = Space(titleLength)

    Result = GetWindowText(hWOwner, WOwnerText, titleLength)

    WOwnerText = Left(WOwnerText, (titleLength - 1))

    GetActiveWindowTitleText = WOwnerText

  End Function

  Public Function GetFileFromInternet(ByVal DataURL As String, _
                                        ByVal FileName As String, _
                                        ByVal FilePath As String, _
                           Optional ByVal Overwrite As Boolean = False, _
                           Optional ByRef ErrMsg As String = "") As Boolean
    'This function copies a file from the internet.
    'This procedure will give an error if the file exists
    '  and Overwrite is FALSE.
    '  and the user does not have rights to overwrite (or delete) the file.
    'Returns TRUE on success, FALSE on error.

    Dim LocalFile As String

    Try

      ' Separators are added so that FileName can be appended to both the path and the URL.
      If Microsoft.VisualBasic.Right(FilePath, 1) <> "\" Then FilePath &= "\"

      LocalFile = FilePath & FileName

      If Microsoft.VisualBasic.Right(DataURL, 1) <> "/" Then DataURL &= "/"
      Dim DataFile As String = DataURL & FileName

      ' Only WebException is caught. The "already exists" exception and any failure to delete the
      ' file reach the caller instead of returning False.
      If My.Computer.FileSystem.FileExists(LocalFile) Then
        If Overwrite Then
          My.Computer.FileSystem.DeleteFile(LocalFile)
        Else
          Throw New ApplicationException("Destination file already exists.")
        End If
      End If

      ' Pending UI messages are processed before DownloadFile, which blocks until the transfer
      ' ends.
      System.Windows.Forms.Application.DoEvents()

      Dim WC As New WebClient()
      WC.DownloadFile(DataFile, LocalFile)

      Return True

    Catch ex As WebException

      ErrMsg = "Error getting file from the web site." & vbCrLf & vbCrLf & _
               "URL = " & DataURL & FileName & vbCrLf & vbCrLf & _
               ex.Message
      Return False

    End Try

  End Function

  Public Function GetRegistryKeyValue(ByVal KeyName As String, _
                                      ByVal ValueName As String, _
                                      ByRef KeyValue As String, _
                                      Optional ByRef DefaultValue As String = "<not found>", _
                                      Optional ByRef ErrMsg As String = "") As Boolean
    'This function will get KeyValue value from the windows registry..
    'If KeyValue is not present in the registry, KeyName is set to DefaultValue and FUNCTION returns TRUE. 
    'Returns TRUE on success, FALSE on error.

    Try

      ' Registry.GetValue returns Nothing when the key itself is missing, and returns DefaultValue
      ' when only the value is missing. The next line covers both cases.
      KeyValue = CStr(My.Computer.Registry.GetValue(KeyName, ValueName, DefaultValue))

      If IsNothing(KeyValue) Then KeyValue = DefaultValue

      ' The "<not found>" text is the missing-value marker. It only reports False when the caller
      ' keeps the default DefaultValue. With any other default, a missing value returns True and
      ' gives back that default.
      If KeyValue = "<not found>" Then
        ErrMsg = "Key """ & KeyName & "\" & ValueName & """ not found."
        Return False
      End If

      ErrMsg = ""

      Return True

    Catch ex As Exception

      KeyValue = ""

      ErrMsg = ex.Message

      Return False

    End Try

  End Function

  Public Function GetRegistryTime(ByRef Section As String, _
                                  ByRef Key As String, _
                                  ByRef DefaultValue As String) As Date
    ' Reads Registry information, handles irregular formats.

    GetRegistryTime = GetTimeFromString(Trim(UCase(GetSetting(Application.ProductName, _
                                                              Section, _
                                                              Key, _
                                                              DefaultValue))))
  End Function

  Public Function GetTextFromInternet(ByVal DataURL As String, _
                                        ByVal FileName As String, _
                                        ByRef FileText As String, _
                                        Optional ByRef ErrMsg As String = "") As Boolean
    'This function returns the contents of a text file from the internet.
    'Returns TRUE on success, FALSE on error.

    Try

      ' The trailing "/" matters for the Uri constructor below. Without it, the last path segment
      ' of DataURL would be replaced by FileName instead of having FileName appended.
      If Microsoft.VisualBasic.Right(DataURL, 1) <> "/" Then DataURL &= "/"

      Dim DataFile As New Uri(DataURL)
      Dim DataText As New Uri(DataFile, FileName)

      Dim WC As New WebClient()
      FileText = WC.DownloadString(DataText)

      ' Line endings are normalised in three passes. CRLF is replaced first, so the pair counts as
      ' one break. Lone CR and LF follow, and the Chr(30) placeholder then becomes vbCr. Example:
      ' "a" CRLF "b" LF "c" becomes "a" CR "b" CR "c".
      FileText = Replace(FileText, vbCrLf, Chr(30))
      FileText = Replace(FileText, vbCr, Chr(30))
      FileText = Replace(FileText, vbLf, Chr(30))
      FileText = Replace(FileText, Chr(30), vbCr)

      Return True

    Catch ex As WebException

      ErrMsg = "Error getting file from the FENVEVIK web site." & vbCrLf & vbCrLf & _
               "URL = " & DataURL & FileName & vbCrLf & vbCrLf & _
               ex.Message

      Return False

    End Try

  End Function

  ''' <summary>
  ''' Converts a date string or a relative duration string to a Date. Relative results are offsets
  ''' from Date.FromOADate(0).
  ''' </summary>
  Public Function GetTimeFromString(ByVal TimeString As String) As Date
    'Returns date record based on “TimeString” which can contain a specific date
    'or a relative number of days/hours/minutes from the current date.
    'The relative time specification must be composed of numbers followed by the letters:  
    '  Y = Years,
    '  M = Months,
    '  D = Days,
    '  H = Hours,
    '  N = Minutes
    '  S = seconds.
    'For example:
    '  “1 year, 2 Mon, 13 DAYS, 3 Hour, 15 minutes, and 12 secs”
    '  would be "1Y,2M,13D,3H,15N,12S" 
    'or 
    '  "3D12H4N"
    ' Invalid strings are returned as a date value of zero.

    Dim TestDate As String
    Dim ItemValues() As String
    Dim N As Short
    Dim UB As Short
    Dim DateItems() As String

    TestDate = TimeString

    ' A string that already parses as a date is returned unchanged. An empty string or "0" returns
    ' the zero date.
    If IsDate(TestDate) Then
      Return CDate(TestDate)
    End If

    If Len(Trim(TestDate)) = 0 Then Return Date.FromOADate(0)

    If TestDate = "0" Then Return Date.FromOADate(0)


    ' Spaces and commas are removed first so that "3 D, 4N" and "3D4N" parse the same. Each unit
    ' word is then turned into ",interval|", which leaves pairs of the form "value,interval|".
    ' Longer spellings are replaced before shorter ones so that, for example, "YEARS" is not broken
    ' up by the later "Y" rule. Keep that order when adding spellings.
    TestDate = Replace(Replace(TestDate, " ", ""), ",", "")

    TestDate = Replace(TestDate, "YEARS", ",yyyy|")
    TestDate = Replace(TestDate, "YEAR", ",yyyy|")
    TestDate = Replace(TestDate, "YR", ",yyyy|")
    TestDate = Replace(TestDate, "Y", ",yyyy|")

    TestDate = Replace(TestDate, "MONTHS", ",m|")
    TestDate = Replace(TestDate, "MONTH", ",m|")
    TestDate = Replace(TestDate, "MON", ",m|")

    TestDate = Replace(TestDate, "DAYS", ",d|")
    TestDate = Replace(TestDate, "DAY", ",d|")
    TestDate = Replace(TestDate, "D", ",d|")

    TestDate = Replace(TestDate, "HOURS", ",h|")
    TestDate = Replace(TestDate, "HOUR", ",h|")
    TestDate = Replace(TestDate, "HRS", ",h|")
    TestDate = Replace(TestDate, "HR", ",h|")
    TestDate = Replace(TestDate, "H", ",h|")

    TestDate = Replace(TestDate, "MINUTES", ",n|")
    TestDate = Replace(TestDate, "MINUTE", ",n|")
    TestDate = Replace(TestDate, "MINS", ",n|")
    TestDate = Replace(TestDate, "MIN", ",n|")
    ' A bare "M" means minutes here, because months are matched only by "MON", "MONTH" or
    ' "MONTHS". This rule has to come after the month rules.
    TestDate = Replace(TestDate, "M", ",n|")

    TestDate = Replace(TestDate, "SECONDS", ",s|")
    TestDate = Replace(TestDate, "SECOND", ",s|")
    TestDate = Replace(TestDate, "SECS", ",s|")
    TestDate = Replace(TestDate, "SEC", ",s|")
    TestDate = Replace(TestDate, "S", ",s|")
    ' "N" for minutes comes last, after every spelling that holds an N.
    TestDate = Replace(TestDate, "N", ",n|")

    ' Trailing separators are stripped so that Split does not produce an empty last item. Example:
    ' "3D12H4M" becomes "3,d|12,h|4,n".
    Do While Right(TestDate, 1) = "|"
      TestDate = Left(TestDate, (Len(TestDate) - 1))
    Loop

    DateItems = Split(TestDate, "|")

    UB = CShort(UBound(DateItems))

    'Compute the date relative to the zero date.
    Dim Temp As Date = Date.FromOADate(0)

    ' Each item is added to the OLE Automation zero date, not to the current time. "3D12H4M"
    ' therefore returns the zero date plus 3 days, 12 hours and 4 minutes, and the caller must
    ' apply that offset itself.
    For N = 0 To UB
      ItemValues = Split(DateItems(N), ",")
      Temp = DateAdd(ItemValues(1), Val(ItemValues(0)), Temp)
    Next

    Return Temp

  End Function
    Public Function HexValue(ByVal ValueStr As String) As Short
        'This function returns the value in hexadecimal format.

        If UCase(Left(ValueStr, 2)) = "&H" Then
            Return CShort(Val(ValueStr))    ' Preceding "&h" found
        ElseIf UCase(Right(ValueStr, 1)) = "H" Then
            ' A trailing "h" is rewritten as a leading "&h" for Val. Example: "1Fh" becomes
            ' "&h1F", which is 31.
            Return CShort(Val("&h" & Left(ValueStr, Len(ValueStr) - 1))) ' Succeding "h" found.
        Else
            Return CShort(Val(ValueStr))    ' Assume value is decimal.
        End If

    End Function

    Public Sub InitASCII()
        'This procedure is called first at start-up; nothing in this program needs an ASCII table set up.

    End Sub

    Public Function IsLowerCase(ByRef xChar As String) As Boolean
        'This function returns TRUE if xChar is a lower case character.

        Select Case Left(xChar, 1)
            Case "a" To "z"
                Return True
            Case Else
                Return False
        End Select

    End Function

  Public Function IsTrue(ByRef Xstr As String) As Boolean
    'Return TRUE if Xstr contains any of "T,TRUE,ON,Y,YES,1,-1".

    Select Case UCase(Xstr)
      Case "T"
        Return True
      Case "TRUE"
        Return True
      Case "Y"
        Return True
      Case "YES"
        Return True
      Case "ON"
        Return True
      Case "1"
        Return True
      Case "-1"
        Return True
      Case Else
        Return False
    End Select

  End Function

    Public Function IsUpperCase(ByRef xChar As String) As Boolean
        'This function returns TRUE if xChar is an uppper case character.

        Select Case Left(xChar, 1)
            Case "A" To "Z"
                Return True
            Case Else
                Return False
        End Select

    End Function

  ''' <summary>
  ''' Expects the "{X=..,Y=..}" form written by Point.ToString. Unless both X and Y are found, the
  ''' result is (0, 0).
  ''' </summary>
  Public Function LocationFromString(ByVal LocationStr As String) As Point
    'This function returns a point record from LocationStr formatted as {X=<val1>, Y=<val2>}.

    Dim Flag1, Flag2 As Boolean
    Dim CSV() As String
    Dim N As Integer
    Dim Temp As String
    Dim Pos As Point = New Point

    Flag1 = False
    Flag2 = False

    Temp = LocationStr
    Temp = Replace(Temp, "{", "")
    Temp = Replace(Temp, "}", "")

    CSV = Split(Temp, ",")

    For N = 0 To UBound(CSV)

      If CSV(N) Like "X=*" Then
        CSV(N) = Replace(CSV(N), "X=", "")
        Pos.X = CInt(Val(CSV(N)))
        Flag1 = True
      ElseIf CSV(N) Like "Y=*" Then
        CSV(N) = Replace(CSV(N), "Y=", "")
        Pos.Y = CInt(Val(CSV(N)))
        Flag2 = True
      End If

    Next N

    If Not (Flag1 And Flag2) Then
      Pos.X = 0
      Pos.Y = 0
    End If

    Return Pos

  End Function

  Public Function Max(ByVal X1 As Byte, ByVal X2 As Byte) As Byte
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  ''' <summary>
  ''' The UInt16 overload returns UInt32. On a tie, X2 is returned, as in every Max and Min
  ''' overload.
  ''' </summary>
  Public Function Max(ByVal X1 As UInt16, ByVal X2 As UInt16) As UInt32
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As UInt32, ByVal X2 As UInt32) As UInt32
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As UInt64, ByVal X2 As UInt64) As UInt64
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As SByte, ByVal X2 As SByte) As SByte
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Short, ByVal X2 As Short) As Short
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Integer, ByVal X2 As Integer) As Integer
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Long, ByVal X2 As Long) As Long
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Single, ByVal X2 As Single) As Single
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Double, ByVal X2 As Double) As Double
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Date, ByVal X2 As Date) As Date
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Max(ByVal X1 As Decimal, ByVal X2 As Decimal) As Decimal
    'This Function returns the maximum of any two values of the same type.

    If X1 > X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Byte, ByVal X2 As Byte) As Byte
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  ''' <summary>
  ''' Like Max for UInt16, this overload widens its result to UInt32.
  ''' </summary>
  Public Function Min(ByVal X1 As UInt16, ByVal X2 As UInt16) As UInt32
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As UInt32, ByVal X2 As UInt32) As UInt32
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As UInt64, ByVal X2 As UInt64) As UInt64
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As SByte, ByVal X2 As SByte) As SByte
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Short, ByVal X2 As Short) As Short
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Integer, ByVal X2 As Integer) As Integer
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Long, ByVal X2 As Long) As Long
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Single, ByVal X2 As Single) As Single
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Double, ByVal X2 As Double) As Double
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Date, ByVal X2 As Date) As Date
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function Min(ByVal X1 As Decimal, ByVal X2 As Decimal) As Decimal
    'This Function returns the minimum of any two values of the same type.

    If X1 < X2 Then
      Return X1
    End If

    Return X2

  End Function

  Public Function ReadTextFile(ByVal FileName As String, _
                               ByRef FileText As String, _
                               Optional ByRef ErrMsg As String = "") As Boolean
    'This proceedure reads the contets of a text file whose path and name are supplied
    'in FileName and returns the file contents in the string variable FileText.
    'Returns TRUE on success, FALSE on error.

    Dim SR As StreamReader = Nothing

    Try

      ' When the file is missing, FileText is left unchanged.
      If My.Computer.FileSystem.FileExists(FileName) Then

        SR = New StreamReader(FileName)
        FileText = SR.ReadToEnd
        SR.Close()

        ErrMsg = ""

        Return True

      Else

        ErrMsg = "File not found:  " & FileName
        Return False

      End If

    Catch ex As Exception

      ErrMsg = ex.Message
      If Not IsNothing(SR) Then SR.Close()
      Return False

    End Try

  End Function

  Public Function SetRegistryKeyValue(ByVal KeyName As String, _
                                      ByVal ValueName As String, _
                                      ByVal KeyValue As String, _
                                      Optional ByRef ErrMsg As String = "") As Boolean
    'This function will set KeyValue into the windows registry..
    'Returns TRUE on success, FALSE on error.

    Try

      My.Computer.Registry.SetValue(KeyName, ValueName, KeyValue)

      Return True

    Catch ex As Exception

      ErrMsg = ex.Message

      Return False

    End Try

  End Function

  Public Function SetTopMostWindow(ByRef hwnd As Integer, ByRef Topmost As Boolean) As Integer
    'Call this function to set the active window always on top.
    'Example:  SetTopMostWindow Form1.hWnd, True

    If Topmost Then

      ' FLAGS keeps the window's place and size, so only its z-order changes.
      SetTopMostWindow = SetWindowPos(hwnd, HWND_TOPMOST, 0, 0, 0, 0, FLAGS)

    Else

      SetTopMostWindow = SetWindowPos(hwnd, HWND_NOTOPMOST, 0, 0, 0, 0, FLAGS)
      ' The not-topmost branch always returns 0, whatever SetWindowPos returned.
      SetTopMostWindow = 0

    End If

  End Function

#Region "Base-N Conversion Functions"

  'See this link for an explanation of the algorithm.
  ' http://www.realtimepublishers.com/book?id=106&chapter=5#24

  Public Function ToBaseN(ByRef Base10 As String, ByRef N As Short) As String
    'This function takes a positive, decimal integer number in Base10
    'and returns its representation as a base N number (2-36).
    'Does not handle fractional numbers.

    Dim Result As String = "<error>"

    'Check input values.
    If N < 2 Or N > 36 Then
      'Input value for N is not in permitted range. 
      Return Result
    End If

    ' Negative input returns "<error>". Zero never enters the loop below, so it returns an empty
    ' string.
    If Val(Base10) < 0 Then
      'Input value is negative.
      Return Result
    End If

    ' Initialize the string that will eventually contain the result
    ' by setting it equal to the empty string.

    Result = ""

    ' Divide Num (base 10) by N to see if multiple digits are necessary.
    Dim Number As Integer = CInt(Val(Base10))

    ' Digits are produced from least to most significant and prepended. Example: 31 in base 16
    ' gives remainder 15, which is "F", then quotient 1, which is "1", so the result is "1F".
    Do While Number > 0

      ' If the result of the division is not 0, then...

      ' 1. Divide Base10 by N, and save the remainder as Ri. Ri is the "next" leftmost digit that will be a part of the base N rightmost string.
      Dim Ri As Short = CShort(Number Mod N)

      ' 2. Convert "Ri" to its digit character, DigitChar, if it is less than ten. In bases greater than ten, you need to represent
      '    numbers greater than nine with high "digits", for example, "A" is ten base, "B" is eleven in base ten, etc...
      Dim DigitChar As String
      Select Case Ri
        Case 0 To 9
          ' Chr(48 + Ri) gives "0" to "9", and Chr(65 + Ri - 10) gives "A" to "Z" for the values
          ' 10 to 35.
          DigitChar = Chr(48 + Ri)
        Case Else
          DigitChar = Chr(65 + Ri - 10)
      End Select

      ' 3. Put DigitChar on the left end of Result.

      Result = DigitChar & Result

      ' Continue with the quotient of the division.
      Number = Number \ N

    Loop

    Return Result

  End Function

#End Region

  Public Sub TimeDelay(ByRef dt As Single, Optional ByRef EventsOK As Boolean = True)
    'This procedure waits for ‘dt’ seconds to elapse.
    ' Set "EventsOK = FALSE" to disable Windows events during the delay interval.
    ' This procedure is accurate to one second.

    Dim Ldate, IntervalEnd As Double

    ' Timer counts seconds since midnight, and Ldate is today's date in OA days. Both are read
    ' again if midnight passed between the two reads, so they belong to the same day.
    Ldate = Today.ToOADate
    IntervalEnd = Microsoft.VisualBasic.Timer

    If Date.FromOADate(Ldate) <> Today Then
      Ldate = Today.ToOADate
      IntervalEnd = Microsoft.VisualBasic.Timer
    End If

    ' The end time is converted to OA days. Example: with dt = 2 and Timer = 3600, IntervalEnd =
    ' Ldate + 3602 / 86400.
    IntervalEnd = Ldate + (IntervalEnd + dt) / 86400

    ' This is a busy wait. It pumps Windows messages only when EventsOK is True.
    Do While (Date.FromOADate(Today.ToOADate + Microsoft.VisualBasic.Timer / 86400) < Date.FromOADate(IntervalEnd))

      If EventsOK Then System.Windows.Forms.Application.DoEvents()

    Loop

  End Sub

  Public Function WebSiteIsAvailable(ByVal WebURL As String, _
                                     Optional ByRef ErrMsg As String = "") As Boolean
    'Returns TRUE if the web page can be viewed.
    Try

      Dim request As WebRequest = WebRequest.Create(WebURL)

      Using response As WebResponse = request.GetResponse()

        ' A ContentLength of 0 leaves the function with its default False. A length of -1, meaning
        ' unknown, still counts as available.
        If response.ContentLength = 0 Then
          ErrMsg = "Website returned zero bytes."
          Exit Function
        End If

        Return True

      End Using

    Catch ex As Exception

      ErrMsg = ex.Message

      Return False

    End Try

  End Function

  Public Function WriteTextFile(ByVal FileName As String, _
                                ByVal FileText As String, _
                       Optional ByVal CreateDirectory As Boolean = False, _
                       Optional ByRef ErrMsg As String = "") As Boolean
    'This proceedure writes the string variable FileText to disk using path
    'and file name supplied in FileName.
    'Returns TRUE on success, FALSE on error.

    Dim SR As StreamWriter = Nothing
    Dim LocL As Integer
    Dim DirName As String
    Dim Response As Boolean

    ' Check if directory exists.

    Response = True

    ' The directory is everything before the last "\", or the current one where there is none.
    LocL = InStrRev(FileName, "\")
    DirName = If(LocL = 0, ".", Left(FileName, LocL - 1))

    ' When CreateDirectory is False, a missing directory only sets ErrMsg. Response stays True, so
    ' the write is still attempted, and its outcome replaces ErrMsg.
    If Not Directory.Exists(DirName) Then
      If CreateDirectory Then
        Try
          Directory.CreateDirectory(DirName)
        Catch ex As Exception
          ErrMsg = "Error creating directory:  " & ex.Message
          WriteTextFile = False
          Response = False
        End Try
      Else
        ErrMsg = "Directory """ & DirName & """ cannot be found."
      End If
    End If

    If Response Then
      Try
        ' StreamWriter replaces any existing file rather than appending.
        SR = New StreamWriter(FileName)
        SR.Write(FileText)
        SR.Close()
        ErrMsg = ""
        Response = True
      Catch ex As Exception
        ErrMsg = ex.Message
        If Not IsNothing(SR) Then SR.Close()
        Response = False
      End Try
    End If

    WriteTextFile = Response

  End Function

#Region "Program Information"

  Public MyVersion As String = ""
  Public MyFullName As String = ""
  Public MyName As String = ""
  Public MyPath As String = ""
  Public MyDataPath As String = ""
  Public MyReleaseDate As String = ""
  Public MyCopyright As String = ""
  Public MyDescription As String = ""
  Public MyProductName As String = ""
  Public MyTitle As String = ""
  Public MyCompany As String = ""
  Public MyAddress() As String = {""}
  Public MyAuthor As String = ""
  Public MyWeb As String = ""
  Public MyPhone As String = ""

  Public AbortProgram As Boolean = False
  Public ExitInProgress As Boolean = False

  Private Sub InitializeCompanyInformation()

    MyCompany = My.Application.Info.CompanyName
    MyAuthor = My.Settings.Author
    MyPhone = My.Settings.Phone
    MyWeb = My.Settings.Website

    ReDim MyAddress(0)
    MyAddress(0) = My.Settings.Address1

    ' Each further address line that is set follows the ones before it.
    If My.Settings.Address2 <> "" Then
      ReDim Preserve MyAddress(1)
      MyAddress(1) = My.Settings.Address2
    End If
    If My.Settings.Address3 <> "" Then
      ReDim Preserve MyAddress(MyAddress.Length)
      MyAddress(UBound(MyAddress)) = My.Settings.Address3
    End If

  End Sub

  Private Sub InitializeProgramCopyright()
    ' The following code retrieves the release date from the file creation date attribute.

    Dim Temp As String = ""
    ' FileDateTime returns the executable's last write time. It is the fallback year and release
    ' date.
    Dim TempDate As Date = FileDateTime(Application.ExecutablePath)
    Dim LocL As Integer
    Dim ReleaseDateText As String

    Temp = My.Application.Info.Copyright

    If Temp = "" Then
      MyCopyright = "Copyright " & Format(TempDate, "yyyy")
    ElseIf (Temp Like "Copyright*####*") Then
      MyCopyright = Temp
    ElseIf (Temp Like "####*") Then
      MyCopyright = Left(Temp, 4)
    Else
      MyCopyright = "Copyright " & Format(TempDate, "yyyy")
    End If

    If Temp Like "*(*)" Then

      LocL = InStr(Temp, "(")

      MyCopyright = Trim(Left(Temp, LocL - 1))

      ReleaseDateText = Mid(Temp, LocL + 1)

      'Remove trailing ")".
      ReleaseDateText = Left(ReleaseDateText, Len(ReleaseDateText) - 1)

      'Get release date
      If IsDate(ReleaseDateText) Then
        MyReleaseDate = Format(CDate(ReleaseDateText), "MMMM dd, yyyy")
      Else
        MyReleaseDate = Format(TempDate, "MMMM dd, yyyy")
      End If

    End If

  End Sub

  Private Sub InitializeProgramName()

    MyName = My.Application.Info.AssemblyName
    MyFullName = Application.ExecutablePath
    MyPath = My.Application.Info.DirectoryPath & "\"
    MyDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.Trademark & "\" & MyName & "\"
    MyDescription = My.Application.Info.Description
    MyProductName = My.Application.Info.ProductName
    MyTitle = My.Application.Info.Title

  End Sub

  ''' <summary>
  ''' LastDotPos selects how many version parts to keep. With ProductVersion "A.B.C.D" and the
  ''' default of 2, MyVersion is "A.B".
  ''' </summary>
  Private Sub InitializeProgramVersion(Optional LastDotPos As Integer = 2)

    Dim VersionText As String
    Dim DotPos1, DotPos2, DotPos3, DotPos4 As Integer

    VersionText = Application.ProductVersion

    DotPos1 = InStr(VersionText, ".")
    DotPos2 = InStr(DotPos1 + 1, VersionText, ".")
    DotPos3 = InStr(DotPos2 + 1, VersionText, ".")
    DotPos4 = Len(VersionText) + 1

    Select Case LastDotPos
      Case 1
        MyVersion = Left(VersionText, DotPos1 - 1)
      Case 2
        MyVersion = Left(VersionText, DotPos2 - 1)
      Case 3
        MyVersion = Left(VersionText, DotPos3 - 1)
      Case 4
        MyVersion = Left(VersionText, DotPos4 - 1)
    End Select

  End Sub

  ''' <summary>
  ''' Must run before LogException. The log header and file location depend on MyName, MyVersion,
  ''' MyReleaseDate and MyDataPath set here.
  ''' </summary>
  Public Sub InitializeProgramInfo(Optional ByVal LastDotPos As Integer = 2)

    InitializeProgramCopyright()
    InitializeProgramName()
    InitializeProgramVersion(LastDotPos)

    InitializeCompanyInformation()

  End Sub

#End Region

#Region "Error Handling Routines"

  Public Sub LogException(ByVal ex As Exception, Optional DisplayError As Boolean = True)
    ' Writes the specified logic exception error to the screen and to the program log file.

    Dim SL As Integer
    Dim LogEntry As String

    'Standard Header
    LogEntry = MyName & " v" & MyVersion & " (" & MyReleaseDate & ") -- " & Format(Now, "yyyy-MM-dd HH:mm:ss (zzz)")
    ' SL makes the dashed and equals-sign rules as long as the header line.
    SL = LogEntry.Length
    LogEntry = LogEntry & vbCrLf & StrDup(SL, "-") & _
                 vbCrLf & "Source:  " & ex.Source & _
                 vbCrLf & "Method:  " & ex.TargetSite.ToString & _
                 vbCrLf & "Type:  " & ex.GetType.ToString & _
                 vbCrLf & vbCrLf & "Message:  " & ex.Message & _
                 vbCrLf & vbCrLf & "StackTrace" & vbCrLf & "----------" & vbCrLf & ex.StackTrace & _
                 vbCrLf & vbCrLf & StrDup(SL, "=") & vbCrLf & vbCrLf & vbCrLf

    If Not My.Computer.FileSystem.DirectoryExists(MyDataPath) Then
      My.Computer.FileSystem.CreateDirectory(MyDataPath)
    End If

    ' The log is appended, never overwritten, so entries build up across runs.
    My.Computer.FileSystem.WriteAllText(MyDataPath & MyName & " Error Log.txt", LogEntry, Append:=True)

    If DisplayError Then
      MsgBox(LogEntry, MsgBoxStyle.Information, "ERROR")
    End If

  End Sub

#End Region

#Region "Program Execution"

  Public Sub SuspendProgram(ByRef SleepTime As Double)
    'This procedure will suspend program execution for duration specified by SleepTime which is in units of seconds.

    Dim ST As Integer

    ' Seconds are converted to milliseconds, so 0.25 becomes 250. Unlike TimeDelay, Sleep blocks
    ' the thread and processes no Windows messages.
    ST = CInt(1000 * SleepTime)

    Sleep(ST)

  End Sub

#End Region

End Module
