Option Strict Off
Option Explicit On
Module FicherosINI

    ''' <summary>
    ''' The ANSI "A" entry points convert strings to the system code page, so characters outside it
    ''' do not survive a write and read back.
    ''' </summary>
    Private Declare Function GetPrivateProfileSectionNames Lib "kernel32" Alias "GetPrivateProfileSectionNamesA" (ByVal lpszReturnBuffer As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileSection Lib "kernel32" Alias "GetPrivateProfileSectionA" (ByVal lpAppName As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' The Int32 overloads let a literal 0 be passed as a null pointer. WritePrivateProfileString
    ''' treats a null key as "delete the section" and a null value as "delete the key".
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As Int32, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As Int32, ByVal lpString As Int32, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Shared by IniGetSection and IniGetSections, and each call overwrites it.
    ''' </summary>
    Private sBuffer As String


    Private Sub IniDeleteKey(ByVal sIniFile As String, ByVal sSection As String, Optional ByVal sKey As String = "")

        Dim lReturnCode As Integer
        If Len(sKey) = 0 Then
            ' The literal 0 selects the Int32 overload, so a null key and value are passed. The
            ' return code is ignored.
            lReturnCode = WritePrivateProfileString(sSection, 0, 0, sIniFile)
        Else
            lReturnCode = WritePrivateProfileString(sSection, sKey, 0, sIniFile)
        End If

    End Sub
    'Deletes a specified key from a specified section of a .ini file or the whole section if no key is specified.
    Private Sub IniDeleteSection(ByVal sIniFile As String, ByVal sSection As String)

        Dim lReturnCode As Integer
        lReturnCode = WritePrivateProfileString(sSection, 0, 0, sIniFile)

    End Sub
    'Deletes a specified section from a specified .ini file.
    Public Function LeeINI(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String, Optional ByVal sDefault As String = "") As String


        Dim lReturnCode As Integer
        Dim lSize As Integer
        ' The API stores at most nSize - 1 characters plus a terminator, so a 300-character value
        ' comes back as 254.
        Dim sReturnString As String = New String(CChar(vbNullChar), 255)

        lSize = Len(sReturnString)

        lReturnCode = GetPrivateProfileString(sSection, sKeyName, sDefault, sReturnString, lSize, sFileName)

        ' A missing key and a key stored as empty both return 0, so both give sDefault.
        If lReturnCode = 0 Then
            LeeINI = sDefault
        Else
            LeeINI = Left(sReturnString, lReturnCode)
        End If

    End Function
    Public Sub GrabaINI(ByVal sFileName As String, ByVal sSection As String, ByVal sKeyName As String, ByVal sValue As String)


        Dim lReturnCode As Integer

        lReturnCode = WritePrivateProfileString(sSection, sKeyName, sValue, sFileName)


    End Sub

    'iniGetSection retrieves the contents of a section as an array of its key names and values
    Private Function IniGetSection(ByVal sFileName As String, ByVal sSection As String) As String()

        Dim lSize As Integer
        Dim sReturn() As String

        ReDim sReturn(0) 'Just to return something if no section is found
        'Allocate 32K Memory
        sBuffer = New String(CChar(vbNullChar), 32767)

        'read profile section into the buffer
        lSize = GetPrivateProfileSection(sSection, sBuffer, sBuffer.Length, sFileName)

        If lSize > 0 Then
            'First lets trim off any trailing (nulls) from the buffer
            sBuffer = sBuffer.Substring(0, lSize - 1).TrimEnd

            'split the buffer on the nulls and the equal signs, return the resulting String array
            sReturn = sBuffer.Split(CChar(vbNullChar), "="c)
        End If
        Return sReturn

    End Function

    Private Function IniGetSections(ByVal sFileName As String) As String()
        Dim lsize As Integer
        Dim sReturn() As String

        ' With no sections, callers get a one-element array holding Nothing, not an empty array.
        ReDim sReturn(0) 'Just to return something if no section is found

        'Allocate 32K Memory
        sBuffer = New String(CChar(vbNullChar), 32767)

        'read profile section names into buffer
        lsize = GetPrivateProfileSectionNames(sBuffer, sBuffer.Length, sFileName)

        If lsize > 0 Then
            'First lets trim off any trailing (nulls) from the buffer
            sBuffer = sBuffer.Substring(0, lsize - 1).TrimEnd

            'split the buffer on the nulls, return the resulting String array
            sReturn = sBuffer.Split(vbNullChar)
        End If

        Return sReturn

    End Function

End Module
