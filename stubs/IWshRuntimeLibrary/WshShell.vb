' Stand-in for IWshRuntimeLibrary, the interop assembly of Windows Script Host, and for the
' WScript.Shell COM object that Windows provides. It holds only the members that ZensaVan calls.
' A shortcut's Save writes its settings to the .lnk path as plain text lines (name=value), not
' as a Windows shell link.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace IWshRuntimeLibrary

    Public Interface WshShell
        Function CreateShortcut(PathLink As String) As Object
    End Interface

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property Hotkey As String
        Property WindowStyle As Integer
        Property Description As String
        Property IconLocation As String
        Sub Save()
    End Interface

    ''' <summary>What CreateObject("WScript.Shell") gives.</summary>
    <ProgId("WScript.Shell")>
    Public Class WshShellClass
        Implements WshShell

        Public Function CreateShortcut(PathLink As String) As Object Implements WshShell.CreateShortcut
            Return New WshShortcutClass(PathLink)
        End Function
    End Class

    Public Class WshShortcutClass
        Implements IWshShortcut

        Private ReadOnly linkPath As String

        Public Sub New(PathLink As String)
            linkPath = PathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property Arguments As String Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
        Public Property Hotkey As String Implements IWshShortcut.Hotkey
        Public Property WindowStyle As Integer Implements IWshShortcut.WindowStyle
        Public Property Description As String Implements IWshShortcut.Description
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(linkPath, {
                "TargetPath=" & TargetPath,
                "Arguments=" & Arguments,
                "WorkingDirectory=" & WorkingDirectory,
                "Description=" & Description,
                "IconLocation=" & IconLocation,
                "WindowStyle=" & WindowStyle,
                "Hotkey=" & Hotkey})
        End Sub
    End Class
End Namespace
