Partial Module modCommon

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
