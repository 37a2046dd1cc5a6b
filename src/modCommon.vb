Partial Module modCommon

    Function GetPath() As String
        Dim sTemp As String
        sTemp = System.Reflection.Assembly.GetExecutingAssembly.Location

        Try
            ' Keeps everything up to and including the last path separator.
            GetPath = Left(sTemp, InStrRev(sTemp, IO.Path.DirectorySeparatorChar))
        Catch e As Exception
            GetPath = ""
        End Try


    End Function

  
End Module
