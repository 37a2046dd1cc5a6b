Partial Module modCommon

    Function GetPath() As String
        Dim ipos As Long
        Dim sTemp As String
        sTemp = System.Reflection.Assembly.GetExecutingAssembly.Location

        ipos = Len(sTemp)

        Try
            ' Keeps everything up to and including the last path separator.
            GetPath = Left(sTemp, InStrRev(sTemp, IO.Path.DirectorySeparatorChar))
        Catch e As Exception
            GetPath = ""
        End Try


    End Function

  
End Module
