' Case-insensitive slicing of text around the first or last occurrence of a key underpins
' extension lookup and a delimiter splitter, which also relies on the lenient string conversion.
' The conversion helpers catch any exception and hand back a caller-supplied default, or the
' type's default value, instead of failing. File-system helpers probe for folders and files,
' delete a folder's files and search for an unused numbered file name by repeated existence
' checks. No state is kept between calls.
Option Strict On
Option Explicit On

Partial Module modCommon

    Public Function GetExtension(ByVal Filename As String) As String

        ' RightOf uses the last dot, so "a.tar.gz" gives "gz"; a name with no dot comes back whole
        ' rather than empty.
        GetExtension = RightOf(Filename, ".")

    End Function

    Public Function CleanDir(ByVal Folder As String) As Boolean
        Dim e As Exception

        ' A missing folder returns False without attempting anything; otherwise any failure from
        ' Kill is turned into False.
        If DirExists(Folder) Then
            ' The backslash is added so the pattern becomes "folder\*.*" rather than "folder*.*".
            If Right(Folder, 1) <> "\" Then
                Folder = Folder & "\"
            End If
            Folder = Folder & "*.*"

            Try
                Kill(Folder)
                CleanDir = True

            Catch e
                CleanDir = False
            End Try

        End If

    End Function

    Public Function DirExists(ByVal thefile As String) As Boolean
        Dim testdir As String

        thefile = Trim(thefile)
        ' Blank or whitespace-only input leaves the default result of False.
        If thefile <> "" Then
            ' The trailing backslash makes Dir look inside the folder, so any entry returned means
            ' the folder exists; an empty folder returns none, so Directory.Exists answers for it.
            If Right(thefile, 1) <> "\" Then
                thefile = thefile & "\"
            End If
            DirExists = False
            testdir = Dir(thefile, FileAttribute.Directory)
            If testdir <> "" Or IO.Directory.Exists(thefile) Then
                DirExists = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Repeatedly takes the text before the first delimiter and cuts it, plus the delimiter, off
    ''' the front. "a,,b" gives {"a","","b"}, a trailing delimiter adds no empty last field ("a,"
    ''' gives {"a"}), and blank input returns Nothing.
    ''' </summary>
    Public Function SSplit(ByVal Candidate As Object, ByVal Delimiter As String) As String()
        Dim astrTemp() As String
        Dim lngCount As Integer
        Dim strTemp As String
        Dim strSource As String

        strSource = MakeString(Candidate)
        If Trim(strSource) <> "" Then
            strTemp = LeftOf(strSource, Delimiter)
            lngCount = 0
            Do
                ReDim Preserve astrTemp(lngCount)
                astrTemp(lngCount) = strTemp
                ' When no delimiter remains, LeftOf returned the whole source, the lengths match
                ' and the loop ends.
                If Len(strTemp) <> Len(strSource) Then
                    strSource = Right(strSource, Len(strSource) - (Len(strTemp) + Len(Delimiter)))
                    strTemp = LeftOf(strSource, Delimiter)
                    lngCount = lngCount + 1
                End If
            Loop While Len(strTemp) <> Len(strSource)

            ' Stores the last piece, which the loop has only rewritten when the source had no
            ' delimiter at all; an empty remainder is not added.
            If Len(strTemp) > 0 Then
                ReDim Preserve astrTemp(lngCount)
                astrTemp(lngCount) = strTemp
            End If
            SSplit = astrTemp

        End If

    End Function

    Public Function MakeString(ByVal theSuspect As Object, Optional ByVal strDefault As String = "") As String
        ' The default applies only when the conversion throws; Nothing converts to Nothing, not to
        ' the default.
        MakeString = strDefault
        Try
            MakeString = CType(theSuspect, String)
        Catch e As Exception
        End Try
    End Function

    Public Function MakeDate(ByVal theSuspect As Object) As Date
        ' No default parameter here, so a failed conversion yields the default Date value.
        MakeDate = CType(Nothing, Date)
        Try
            MakeDate = CType(theSuspect, Date)
        Catch e As Exception
        End Try
    End Function

    Public Function MakeLng(ByVal theSuspect As Object, Optional ByVal lngDefault As Long = 0) As Long
        MakeLng = lngDefault
        Try
            MakeLng = CType(theSuspect, Long)
        Catch e As Exception

        End Try
    End Function

    Public Function MakeInt(ByVal theSuspect As Object, Optional ByVal intDefault As Integer = 0) As Integer
        MakeInt = intDefault
        Try
            ' CInt rounds half to even, so "2.5" gives 2, and out-of-range values throw and leave
            ' the default.
            MakeInt = CInt(theSuspect)
        Catch e As Exception

        End Try
    End Function

    Public Function MakeNumber(ByVal theSuspect As Object, Optional ByVal dblDefault As Double = 0) As Double
        MakeNumber = dblDefault
        Try
            MakeNumber = CDbl(theSuspect)
        Catch e As Exception

        End Try
    End Function

    Public Function MakeByte(ByVal theSuspect As Object, Optional ByVal bytDefault As Byte = 0) As Byte
        MakeByte = bytDefault
        Try
            ' A value outside 0 to 255, such as 300, overflows, and bytDefault is returned.
            MakeByte = CByte(theSuspect)
        Catch e As Exception

        End Try
    End Function

    Public Function ConstructDate(ByVal strDate As String) As Date
        Dim intYear As Integer, intMonth As Integer, intDay As Integer

        ' Expects the form dd?mm?yyyy: day from characters 1 and 2, month from 4 and 5, year from
        ' the last four. Separators are not checked, and non-numeric parts or impossible values
        ' still throw.
        If Len(strDate) < 10 Then
            ConstructDate = CDate(Nothing)
        Else
            intYear = CInt(Right(strDate, 4))
            intMonth = CInt(Mid(strDate, 4, 2))
            intDay = CInt(Left(strDate, 2))
            ConstructDate = New DateTime(intYear, intMonth, intDay)
        End If

    End Function

    Public Function IsInt(ByVal theSuspect As Object) As Boolean
        Dim intTemp As Integer

        IsInt = False
        Try
            ' Succeeds for anything convertible to Integer, including "3.7", which rounds.
            intTemp = CType(theSuspect, Integer)
            IsInt = True
        Catch e As Exception

        End Try
    End Function

    Public Function RightOf(ByVal theString As String, ByVal theKey As String) As String
        Dim lngStart As Integer
        Dim lngLenSource As Integer
        Dim lngLenKey As Integer

        lngLenSource = Len(theString)
        lngLenKey = Len(theKey)
        ' Finds the last occurrence. For "a.b.c" with ".", lngStart is 4, so Right takes 5 - (4 +
        ' 1 - 1) = 1 character, "c".
        lngStart = InStrRev(theString, theKey, , CompareMethod.Text)

        If lngStart > 0 Then
            RightOf = Right(theString, lngLenSource - (lngStart + lngLenKey - 1))
        Else
            RightOf = theString
        End If
    End Function

    Public Function LeftOf(ByVal theString As String, ByVal theKey As String) As String
        Dim lngStart As Integer

        lngStart = InStr(1, theString, theKey, CompareMethod.Text)

        ' With no match the whole string is returned, not an empty one.
        If lngStart > 0 Then
            LeftOf = Left(theString, lngStart - 1)
        Else
            LeftOf = theString
        End If
    End Function

    Public Function GetNextTempFileName(ByVal BaseFileName As String, ByVal Extension As String, _
    Optional ByVal StartCount As Long = 0) As String
        Dim lngCounter As Integer
        Dim strTemp As String

        GetNextTempFileName = ""
        ' Any error, such as a StartCount beyond the Integer range in CInt, jumps to L0 and
        ' returns "".
        On Error GoTo L0

        lngCounter = CInt(StartCount)
        ' With base "tmp", extension "txt" and start 0, if tmp0.txt exists and tmp1.txt does not,
        ' the result is "tmp1.txt".
        Do
            strTemp = BaseFileName & MakeString(lngCounter) & "." & Extension
            lngCounter = lngCounter + 1
        Loop While Exists(strTemp)

        Return strTemp

L0:

    End Function

    Public Function Exists(ByVal thefile As String) As Boolean
        Dim sInf As IO.FileInfo

        ' A path the FileInfo constructor rejects leaves the default False; FileInfo.Exists is
        ' also False for a folder.
        Try
            sInf = New IO.FileInfo(thefile)
            Exists = sInf.Exists
        Catch e As Exception

        End Try

    End Function

    Public Function TrimQuotes(ByVal theSuspect As String) As String
        TrimQuotes = theSuspect

        ' At most one quote is removed from each end.
        If Left(TrimQuotes, 1) = ControlChars.Quote Then
            TrimQuotes = Right(TrimQuotes, Len(TrimQuotes) - 1)
        End If

        If Right(TrimQuotes, 1) = ControlChars.Quote Then
            TrimQuotes = Left(TrimQuotes, Len(TrimQuotes) - 1)
        End If


    End Function

    Function Basename(ByVal pathName As String) As String
        Dim intStop As Integer, blnFound As Boolean, intTemp As Integer, intStart As Integer

        ' Drops the folder part first, then everything from the last dot, so "C:\a\b.tar.gz" gives
        ' "b.tar".
        Basename = pathName

        blnFound = False
        intStop = 1
        intStart = 1
        ' Each match restarts the search just past it, so intTemp ends at the last backslash.
        Do While intStop > 0
            intStop = InStr(intStart, pathName, "\", CompareMethod.Text)
            If intStop > 0 Then
                intStart = intStop + 1
                intTemp = intStop
                blnFound = True
            End If
        Loop

        If blnFound Then
            Basename = Mid$(pathName, intTemp + 1, Len(pathName))
        End If

        ' Searching only the file part keeps dots in folder names, as in "C:\v1.2\readme", from
        ' being treated as the extension.
        pathName = Basename

        blnFound = False
        intStop = 1
        intStart = 1
        Do While intStop > 0
            intStop = InStr(intStart, pathName, ".", CompareMethod.Text)
            If intStop > 0 Then
                intStart = intStop + 1
                intTemp = intStop
                blnFound = True
            End If
        Loop

        If blnFound Then
            Basename = Left$(pathName, intTemp - 1)
        End If

    End Function

    Public Function GetVersion() As String
        Dim strVersion As String

        strVersion = "Version "
        ' Reads the file version from the running assembly's file on disk.
        strVersion = strVersion & _
        MakeString(FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileVersion)

        Return strVersion

    End Function

End Module
