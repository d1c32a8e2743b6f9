Imports System.Drawing
Imports System.IO
Imports System.Resources
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports KillFileExt
Imports Xunit

Public Class ConfirmTests

    ''' <summary>
    ''' Passing False for bRevert returns the window menu as it stands, keeping earlier changes
    ''' rather than restoring the default.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Private Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function

    ' Lets a test raise FormClosing for a close reason that it can't cause.
    Private Class ClosingConfirm
        Inherits Confirm
        ''' <summary>
        ''' Cancel starts as False, so a True result means the dialog's own closing handler refused
        ''' the close.
        ''' </summary>
        Function Refuses(reason As CloseReason) As Boolean
            Dim e As New FormClosingEventArgs(reason, False)
            OnFormClosing(e)
            Return e.Cancel
        End Function
    End Class

    ''' <summary>
    ''' Icon has no value equality, so icons are compared through the bytes Icon.Save writes.
    ''' </summary>
    Private Shared Function IconBytes(icon As Icon) As Byte()
        Using stream As New MemoryStream()
            icon.Save(stream)
            Return stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub YesAnswersOkAndNoAnswersCancel()
        Using dialog As New Confirm()
            dialog.Show()
            ' The click must both set the result and hide the modeless form.
            dialog.AcceptButton.PerformClick()
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.False(dialog.Visible)
        End Using
        Using dialog As New Confirm()
            dialog.Show()
            dialog.CancelButton.PerformClick()
            Assert.Equal(DialogResult.Cancel, dialog.DialogResult)
            Assert.False(dialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OtherClosesAreRefusedButAShutdownIsLetThrough()
        Using dialog As New Confirm()
            dialog.Show()
            ' Close raises FormClosing with a user reason, which the dialog refuses, so it stays
            ' visible until the Cancel click closes it.
            dialog.Close()
            Assert.True(dialog.Visible)
            dialog.CancelButton.PerformClick()
        End Using
        Using dialog As New ClosingConfirm()
            Assert.True(dialog.Refuses(CloseReason.UserClosing))
            ' A Windows shutdown must not be blocked, so this close is let through.
            Assert.False(dialog.Refuses(CloseReason.WindowsShutDown))
        End Using
    End Sub

    <Fact>
    Public Sub LoadSetsTheFileKillIcon()
        Dim resources As New ResourceManager("KillFileExt.Resources", GetType(Confirm).Assembly)
        Dim expected = IconBytes(CType(resources.GetObject("filekill_16x16"), Icon))
        Using dialog As New Confirm()
            ' Load runs only on the first Show, so before then the form carries a different icon.
            Assert.NotEqual(expected, IconBytes(dialog.Icon))
            dialog.Show()
            Assert.Equal(expected, IconBytes(dialog.Icon))
            dialog.CancelButton.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub RemoveCloseButtonTakesCloseAndItsSeparatorFromTheWindowMenu()
        Using form As New Form()
            form.Show()
            SysMenuOptions.RemoveCloseButton(form)
            ' A default window menu has seven entries, ending with a separator and Close, so
            ' removing those two leaves five.
            Assert.Equal(5, GetMenuItemCount(GetSystemMenu(form.Handle, False)))
        End Using
    End Sub

End Class
