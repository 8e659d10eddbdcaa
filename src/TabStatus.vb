Imports Microsoft.Win32

''' <summary>
''' Groups one tab with its list view, registry hive, subkey name and changed flag.
''' </summary>
Class TabStatus
    Public tab As TabPage
    Public TabListView As ListView
    Public hive As RegistryKey
    Public regsubkeyname As String
    Public changed As Boolean
End Class
