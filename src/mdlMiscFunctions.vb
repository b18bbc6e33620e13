Module mdlMiscFunctions
    ''' <summary>
    ''' Returns the last path segment; no directory separator ("\" on Windows) returns the whole
    ''' path, "" returns Nothing.
    ''' </summary>
    Public Function GetFolderNameFromPath(ByVal FolderPath As String) As String
        Dim ZaehlerPos As Integer = 0

        Dim ZaehlerBackslash As Integer = 1
        Dim BackslashPos As String = Nothing

        If Not FolderPath = "" Then
            If InStr(FolderPath, System.IO.Path.DirectorySeparatorChar) = 0 Then
                BackslashPos = FolderPath
            Else
                ' Counting starts at 1 from the second-last character, so "C:\Daten\" gives
                ' "Daten\".
                ZaehlerPos = Len(FolderPath) - 1
                Do While ZaehlerPos >= 1
                    If Mid(FolderPath, ZaehlerPos, 1) <> System.IO.Path.DirectorySeparatorChar Then
                        ZaehlerBackslash = ZaehlerBackslash + 1
                    Else
                        Exit Do
                    End If
                    ZaehlerPos = ZaehlerPos - 1
                Loop

                If ZaehlerBackslash > 0 Then
                    BackslashPos = Right(FolderPath, ZaehlerBackslash)
                End If
            End If
        End If

        Return BackslashPos
    End Function
End Module
