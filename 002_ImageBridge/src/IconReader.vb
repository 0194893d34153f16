Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing

Imports System.Runtime.InteropServices.Marshal

Public Class IconReader

    Public Enum IconSize
        Large
        Small
    End Enum

    Public Enum FolderType
        Open
        Closed
    End Enum

    ''' <summary>
    ''' SHGFI_USEFILEATTRIBUTES together with FILE_ATTRIBUTE_DIRECTORY and no path makes the
    ''' shell return the generic folder icon without touching the disk.
    ''' </summary>
    Public Shared Function GetFolderIcon(size As IconSize, folderType As IconReader.FolderType) As Icon

        Dim uFlags As Integer = Shell32.SHGFI_ICON Or Shell32.SHGFI_USEFILEATTRIBUTES

        If IconReader.FolderType.Open = folderType Then
            uFlags = uFlags Or Shell32.SHGFI_OPENICON
        End If

        If IconSize.Small = size Then
            uFlags = uFlags Or Shell32.SHGFI_SMALLICON
        Else
            uFlags = uFlags Or Shell32.SHGFI_LARGEICON
        End If
        ' Get the folder icon
        Dim fInfo As New Shell32.SHFILEINFO()

        ' The shell needs the structure size to know how much it may write into fInfo.
        Dim structSize As Integer = SizeOf(fInfo)

        Shell32.SHGetFileInfo(Nothing, Shell32.FILE_ATTRIBUTE_DIRECTORY, fInfo, structSize,
         uFlags)

        Icon.FromHandle(fInfo.hIcon)

        ' Now clone the icon, so that it can be successfully stored in an ImageList
        Dim IconCopy As Icon = DirectCast(Icon.FromHandle(fInfo.hIcon).Clone(), Icon)

        ' With SHGFI_ICON the caller owns the returned HICON and must destroy it.
        User32.DestroyIcon(fInfo.hIcon)
        Return IconCopy

    End Function

End Class

Public Class User32

    <DllImport("User32.dll")> _
    Public Shared Function DestroyIcon(hIcon As IntPtr) As Integer
    End Function

End Class

Public Class Shell32

    ''' <summary>
    ''' Passed by reference to SHGetFileInfo. Field order and string sizes define the marshalled
    ''' layout.
    ''' </summary>
    Public Structure SHFILEINFO

        Public Const NAMESIZE As Integer = 80

        ' : icone - output HICON
        Public hIcon As IntPtr

        ' : icone - output Indice System Image List
        Public iIcon As Integer

        ' : SFGAO_ flags
        Public dwAttributes As Integer

        ' : nome file di visualizzazione (pathname come OUT quando richiesta del nome del parsing; nome di visualizzazione altrimenti)
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> _
        Public szDisplayName As String

        ' : tipo di stringa
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=NAMESIZE)> _
        Public szTypeName As String

    End Structure

    Public Const MAX_PATH As Integer = 260

    ' icone
    Public Const SHGFI_ICON As Integer = &H100

    ' Le icone possono essere grandi GetSystemMetrics(SM_CXICON)
    Public Const SHGFI_LARGEICON As Integer = &H0

    ' piccole icone GetSystemMetrics(SM_CXSMICON)
    Public Const SHGFI_SMALLICON As Integer = &H1
    Public Const SHGFI_OPENICON As Integer = &H2
    Public Const SHGFI_USEFILEATTRIBUTES As Integer = &H10


    Public Const FILE_ATTRIBUTE_DIRECTORY As Integer = &H10

    <DllImport("Shell32.dll")> _
    Public Shared Function SHGetFileInfo(pszPath As String, dwFileAttributes As Integer, ByRef psfi As SHFILEINFO,
     cbFileInfo As Integer, uFlags As Integer) As IntPtr
    End Function
End Class
