Module modCommon

    Function GetExtension(ByVal Filename As String) As String

        ' InStrRev gives 0 when there is no dot, so a name without an extension comes back whole.
        ' Example: "a.txt" gives 5 - 2 = 3 characters, "txt".
        Return Right(Filename, Len(Filename) - InStrRev(Filename, "."))

    End Function

    Function RightOf(ByVal Sample As String, ByVal LookFor As String) As String
        Dim ipos As Long

        ipos = InStrRev(Sample, LookFor)
        ' Returns the input unchanged when LookFor is absent, so callers test "result = input" to
        ' mean "not found".
        If ipos = 0 Then
            Return Sample
        Else
            Return Right(Sample, Len(Sample) - ipos)
        End If
    End Function


    Function DirExists(ByVal Path As String) As Boolean

        If System.IO.Directory.Exists(Path) = True Then
            Return True
        Else
            Return False
        End If

    End Function


    Function GetPath() As String
        Dim ipos As Long
        Dim sTemp As String
        sTemp = System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase

        ipos = Len(sTemp)

        Try
            ' Keeps everything up to and including the last backslash.
            GetPath = Left(sTemp, InStrRev(sTemp, "\"))
        Catch e As Exception
            GetPath = ""
        End Try


    End Function

  
End Module
