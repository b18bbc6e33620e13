''' <summary>
''' Extracts the last segment of a path by walking backwards from the next-to-last character,
''' counting until a separator. The final character is counted up front. For example,
''' "C:\Daten\Ordner" (15 characters) counts six characters back to the backslash at position 9 and
''' returns "Ordner", while "C:\Daten\" returns "Daten\".
''' </summary>
Module mdlMiscFunctions
    ''' <summary>
    ''' Returns the last path segment; no directory separator ("\" on Windows) returns the whole
    ''' path, "" returns Nothing.
    ''' </summary>
    Public Function GetFolderNameFromPath(ByVal FolderPath As String) As String
        Dim ZaehlerPos As Integer = 0

        Dim ZaehlerZeichen As Integer = 1
        Dim FolderName As String = Nothing

        If Not FolderPath = "" Then
            If InStr(FolderPath, System.IO.Path.DirectorySeparatorChar) = 0 Then
                FolderName = FolderPath
            Else
                ZaehlerPos = Len(FolderPath) - 1
                Do While ZaehlerPos >= 1
                    If Mid(FolderPath, ZaehlerPos, 1) <> System.IO.Path.DirectorySeparatorChar Then
                        ZaehlerZeichen = ZaehlerZeichen + 1
                    Else
                        Exit Do
                    End If
                    ZaehlerPos = ZaehlerPos - 1
                Loop

                If ZaehlerZeichen > 0 Then
                    FolderName = Right(FolderPath, ZaehlerZeichen)
                End If
            End If
        End If

        Return FolderName
    End Function
End Module
