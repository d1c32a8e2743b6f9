' A dialog that can be dismissed only through its OK or Cancel button, each of which sets the flag
' that lets FormClosing go ahead. Any other close attempt is cancelled unless Windows is shutting
' down. On load it strips the close entry from the window menu and, when the current user is not
' an administrator, draws the shield icon on the OK button by sending BCM_SETSHIELD.
Imports System.Security.Principal
Imports System.Runtime.InteropServices

Public Class Confirm

    ''' <summary>
    ''' Only the two button handlers set this to True, and FormClosing rejects every close while it
    ''' is still False.
    ''' </summary>
    Dim canclose As Boolean = False

    Private Sub Close_Button_Click(sender As System.Object, e As System.EventArgs) Handles Close_Button.Click
        canclose = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        canclose = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Confirm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A shutdown close is always allowed, so this dialog cannot hold up the end of the
        ' session.
        If e.CloseReason <> CloseReason.WindowsShutDown Then
            If canclose = False Then
                e.Cancel = True
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub Confirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Remove Close (x) button
        Call SysMenuOptions.RemoveCloseButton(Me)
        If IsAdmin() = False Then
            Call EnableShieldIcon(Close_Button)
        End If
        Icon = My.Resources.filekill_16x16
    End Sub

    Friend Shared Function IsAdmin() As Boolean

        Dim id As WindowsIdentity = WindowsIdentity.GetCurrent()
        Dim principal As WindowsPrincipal = New WindowsPrincipal(id)
        Return principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    Private Sub EnableShieldIcon(ByVal button As Button)
        If button Is Nothing Then Return
        Const BCM_SETSHIELD As UInteger = &H160C
        ' Only a system-styled button draws the shield, so the style must be set before the
        ' message is sent.
        button.FlatStyle = FlatStyle.System
        Dim hwnd As New HandleRef(button, button.Handle)
        ' An lParam of 1 turns the shield on, and wParam is not used.
        SendMessage(hwnd, BCM_SETSHIELD, IntPtr.Zero, New IntPtr(1))
    End Sub

    <DllImport("user32.dll")>
    Private Shared Function SendMessage(
       ByVal hWnd As HandleRef,
       ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

End Class
