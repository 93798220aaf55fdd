''' <summary>
''' Converts date strings between layouts, choosing the layout by input length and reordering the
''' day, month and year fields.
''' </summary>
Module GlobalNet 'Funciones de Globales 
#Region "Funciones de Fecha"

    Public Function CFECHAdos(ByVal fh As String, Optional ByVal longDate As Boolean = False) As String
        Dim zret As String = ""
        Dim zchar As String = "/"
        ' Length picks the layout: 10 turns "25/08/2008" into "08/25/08", 8 turns "25/08/08" into
        ' "080825", and 7 zero-pads the one-digit leading field.
        Select Case Len(fh)
            Case 10
                zret = Mid(fh, 4, 2) + zchar + Mid(fh, 1, 2) + zchar + Right(fh, 2)
            Case 8
                zret = Right(fh, 2) & Mid(fh, 4, 2) & Left(fh, 2)
            Case 7
                zret = Right(fh, 2) & Mid(fh, 3, 2) & "0" & Left(fh, 1)
            Case 6
                ' A leading letter encodes the year's tens digit; subtracting 17 maps "A" to "0",
                ' so "A80825" gives "25/08/08".
                If Asc(Left(fh, 1)) > 64 Then
                    zret = Right(fh, 2) & zchar & Mid(fh, 3, 2) & zchar & Chr(Asc(Left(fh, 1)) - 17) & Mid(fh, 2, 1) '--> 25/08/08
                Else
                    If Trim(fh) = "" Then
                        zret = ""
                    Else
                        zret = Right(fh, 2) & zchar & Mid(fh, 3, 2) & zchar & Left(fh, 2)
                    End If
                End If
                ' The long form puts "20" before the year decoded above; a blank date stays blank.
                If longDate And zret <> "" Then
                    zret = Left(zret, 6) & "20" & Right(zret, 2)
                End If
            Case Else
                ' Any other length, including empty input, yields six spaces.
                zret = Space(6)
        End Select
        Return zret
    End Function

#End Region
End Module
