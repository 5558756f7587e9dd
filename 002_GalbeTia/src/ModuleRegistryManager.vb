''' <summary>
''' Wraps the ANSI registry functions of advapi32 in helpers that create a key, read or write a
''' string value, and delete a subkey. Each helper opens or creates a handle under the root or open
''' key passed in, makes one call on it, and closes it before returning. Results come back as a
''' Boolean, or as a 0/1/2 code for key creation, and the Win32 error code itself is dropped.
''' </summary>
Friend Module ModuleRegistryManager
    'Public Windows Registry Contents
    Friend RegistryValue As String
    ''' <summary>
    ''' These are the predefined root handles that the helpers accept as hKey.
    ''' </summary>
    Friend Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Friend Const HKEY_CURRENT_USER As Integer = &H80000001
    Friend Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Friend Const HKEY_USERS As Integer = &H80000003

    'Registry value and key types.

    Friend Const REG_SZ As Integer = 1
    Friend Const REG_DWORD As Integer = &H4
    Friend Const ERROR_NONE As Short = 0

    'Registry key security and access rights.

    Friend Const KEY_NO_ACCESS As Short = 0
    Friend Const KEY_ALL_ACCESS As Short = &H3F
    Friend Const REG_OPTION_NON_VOLATILE As Short = 0

    'Define severity codes.
    Friend Const ERROR_BADDB As Short = 1
    Friend Const ERROR_BADKEY As Short = 2
    Friend Const KEY_READ As Integer = &H20019
    Friend Const REG_CREATED_NEW_KEY As Integer = 1
    Friend Const ERROR_INVALID_FLAG_NUMBER As Short = &HBA

    ''' <summary>
    ''' The A-suffixed aliases take ANSI strings, so String arguments are marshalled as ANSI.
    ''' </summary>
    Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String,
                                                                           ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Declare Function RegCloseKey Lib "advapi32.dll" Alias "RegCloseKey" (ByVal hKey As Integer) As Integer
    Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal reserved As Integer,
                                                                               ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer,
                                                                               ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer

    Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer,
                                                                                 ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer

    Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal reserved As Integer, ByVal dwType As Integer,
                                                                             ByVal lpData As String, ByVal cbData As Integer) As Integer

    ''' <summary>
    ''' Returns 0 when the create call fails, 2 when a new key was made and 1 when an existing key
    ''' was opened. The handle is closed at once, so the call only ensures that the key exists.
    ''' </summary>
    Friend Function CreateNewKey(ByRef hKey As Integer, ByRef sNewKeyName As String) As Integer
        Dim hNewKey As Integer
        Dim lDisposition As Integer

        CreateNewKey = 0
        ' The non-volatile option keeps the key after a restart.
        If RegCreateKeyEx(hKey, sNewKeyName, 0, vbNullString, REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, 0, hNewKey, lDisposition) = ERROR_NONE Then
            If lDisposition = REG_CREATED_NEW_KEY Then
                CreateNewKey = 2
            Else
                CreateNewKey = 1
            End If
            RegCloseKey(hNewKey)
        End If
    End Function

    ''' <summary>
    ''' Sets sValue only on success and otherwise leaves it unchanged.
    ''' </summary>
    Friend Function QueryValue(ByRef hKey As Integer, ByRef sKeyName As String, ByRef sValueName As String, ByRef sValue As String) As Boolean
        Dim hOpenedKey As Integer
        Dim lValueType As Integer
        Dim sBuffer As String
        Dim i As Integer

        QueryValue = False
        If RegOpenKeyEx(hKey, sKeyName, 0, KEY_READ, hOpenedKey) = ERROR_NONE Then
            ' The buffer and the size passed are both 512, so a larger value makes the query fail
            ' and the function returns False.
            sBuffer = Space(512)
            If RegQueryValueEx(hOpenedKey, sValueName, 0, lValueType, sBuffer, 512) = ERROR_NONE Then
                ' A value of a type other than REG_SZ, such as a DWORD, gives False.
                If lValueType = REG_SZ Then
                    ' Finds the first null. For "abc" the null is at 4, giving Left(sBuffer, 3) =
                    ' "abc". With no null the loop ends at i = 513, and all 512 characters are
                    ' kept.
                    For i = 1 To 512
                        If Mid(sBuffer, i, 1) = vbNullChar Then Exit For
                    Next
                    sValue = Left(sBuffer, i - 1)
                    QueryValue = True
                End If
            End If
            RegCloseKey(hOpenedKey)
        End If
    End Function

    ''' <summary>
    ''' The key is opened, not created, so it must already exist. CreateNewKey can be called first
    ''' to make it.
    ''' </summary>
    Friend Function SetKeyValue(ByRef hKey As Integer, ByRef sKeyName As String, ByRef sValueName As String, ByRef sValue As String) As Boolean
        Dim hOpenedKey As Integer

        SetKeyValue = False
        If RegOpenKeyEx(hKey, sKeyName, 0, KEY_ALL_ACCESS, hOpenedKey) = ERROR_NONE Then
            ' One is added to the byte count for the terminating null. For "abc" this gives 3 + 1
            ' = 4 bytes, counted in the default encoding.
            If RegSetValueEx(hOpenedKey, sValueName, 0, REG_SZ, sValue, Text.Encoding.Default.GetByteCount(sValue) + 1) = ERROR_NONE Then
                SetKeyValue = True
            End If
            RegCloseKey(hOpenedKey)
        End If
    End Function

    Friend Function DeleteKey(ByRef hKey As Integer, ByRef sKeyName As String) As Boolean
        Dim hOpenedKey As Integer

        DeleteKey = False
        ' Opens hKey itself through the null subkey and deletes sKeyName beneath it. The deletion
        ' fails if that key still has subkeys.
        If RegOpenKeyEx(hKey, vbNullString, 0, KEY_ALL_ACCESS, hOpenedKey) = ERROR_NONE Then
            If RegDeleteKey(hOpenedKey, sKeyName) = ERROR_NONE Then
                DeleteKey = True
            End If
            RegCloseKey(hOpenedKey)
        End If
    End Function
End Module
