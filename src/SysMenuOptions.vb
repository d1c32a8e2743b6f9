' Wraps user32 menu functions to change a form's window menu. RemoveCloseButton gets the menu
' without reverting it and removes its last two items by position. It then redraws the menu bar so
' that the caption reflects the change. The enum holds the flag and command values passed to these
' calls.
Imports System.Runtime.InteropServices

Public NotInheritable Class SysMenuOptions
    ''' <summary>
    ''' Mirrors the Win32 MENUITEMINFO layout field for field, so the field order must stay as it
    ''' is, and cbSize must hold the structure's size before the structure is passed.
    ''' </summary>
    Structure MENUITEMINFO
        Public cbSize As Integer
        Public fMask As Integer
        Public fType As Integer
        Public fState As Integer
        Public wID As Integer
        Public hSubMenu As IntPtr
        Public hbmpChecked As IntPtr
        Public hbmpUnchecked As IntPtr
        Public dwItemData As IntPtr
        Public dwTypeData As String
        Public cch As Integer
        Public hbmpItem As IntPtr
    End Structure

    ''' <summary>
    ''' Mixes menu flags with the system command id SC_CLOSE, so not every member is meant to be
    ''' combined with Or.
    ''' </summary>
    <Flags()>
    Enum MenuFlags
        ''In Declare of InsertMenuItem items
        MF_BYPOSITION = &H400
        MF_SEPARATOR = &H800
        MF_REMOVE = &H1000
        MF_GRAYED = &H1

        ''For Forms
        SC_CLOSE = &HF060
        MF_STRING = &H0
    End Enum

    <DllImport("user32.dll")>
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Private Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function

    <DllImport("user32.dll")>
    Private Shared Function DrawMenuBar(ByVal hWnd As IntPtr) As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Shared Function RemoveMenu(ByVal hMenu As IntPtr, ByVal uPosition As UInt32, ByVal uFlags As UInt32) As Boolean
    End Function

    <DllImport("user32.dll", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function EnableMenuItem(ByVal hMenu As IntPtr, ByVal wIDEnableItem As UInt32, ByVal wEnable As UInt32) As IntPtr
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function InsertMenuItem(ByVal hMenu As IntPtr, ByVal uItem As Integer, ByVal fByPosition As Boolean, ByRef lpmii As MENUITEMINFO) As Boolean
    End Function

    Public Shared Sub RemoveCloseButton(ByVal frm As Form)
        Dim hSysMenu As IntPtr = GetSystemMenu(frm.Handle, False)
        ' A zero handle means no window menu was returned, and the form is left unchanged.
        If Not hSysMenu.Equals(IntPtr.Zero) Then
            Dim n As Integer = GetMenuItemCount(hSysMenu)
            ' An empty menu is left untouched.
            If n > 0 Then
                ' In the standard window menu the last item is Close and the one above it is a
                ' separator. With 7 items, for example, positions 6 and then 5 are removed.
                RemoveMenu(hSysMenu, CUInt(n - 1), MenuFlags.MF_BYPOSITION Or MenuFlags.MF_REMOVE)
                ' n is not read again, so after the first removal n-2 still points at the item
                ' that sat just above the removed one.
                RemoveMenu(hSysMenu, CUInt(n - 2), MenuFlags.MF_BYPOSITION Or MenuFlags.MF_REMOVE)
                ' Without this redraw, the caption keeps showing the old close button until the
                ' frame next repaints.
                DrawMenuBar(frm.Handle)
            End If
        End If
    End Sub

    Public Sub New()
    End Sub

    <DllImport("user32.dll")>
    Private Shared Function SendMessage(
       ByVal hWnd As HandleRef,
       ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function
End Class
