''' <summary>
''' Turns keys on or off by writing or deleting the "Scancode Map" value under the LocalMachine
''' keyboard layout key. Each button handler opens the key, changes that one value, closes the key
''' and then shows a message saying a restart is needed. Three handlers write a fixed byte array and
''' one deletes the value. The handlers share no state, so whichever button is pressed last decides
''' what is stored.
''' </summary>
Public Class Form
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------------------
        'フォームロード時に実行されます。
        Activate() 'フォームをアクティブにします。
        '---------------------------------------------------
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '当処理内で使用する構造体、変数、定数の定義。
        Dim hReg As Microsoft.Win32.RegistryKey
        Dim byte_value As Byte()

        ' CreateSubKey opens the key for writing and creates it if it is missing, so SetValue
        ' below has a writable key either way.
        hReg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Keyboard Layout")
        byte_value = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H2, &H0, &H0, &H0, &H0, &H0, &H45, &H0, &H0, &H0, &H0, &H0}
        ' A Byte() is stored as a binary value and replaces any existing map outright, so this
        ' drops whatever Button3 or Button4 wrote before.
        hReg.SetValue("Scancode Map", byte_value)
        hReg.Close()
        MsgBox("Numlockキー無効化♪（要再起動）", MsgBoxStyle.Exclamation, "完了通知")
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '当処理内で使用する構造体、変数、定数の定義。
        Dim hReg As Microsoft.Win32.RegistryKey
        '処理Start
        hReg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Keyboard Layout", True)
        'レジストリ削除
        hReg.DeleteValue("Scancode Map", False)
        'レジストリを閉じる
        hReg.Close()
        MsgBox("すべてのキー有効化♪（要再起動）", MsgBoxStyle.OkOnly, "完了通知")
        '処理End
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '当処理内で使用する構造体、変数、定数の定義。
        Dim hReg As Microsoft.Win32.RegistryKey
        Dim byte_value As Byte()
        '処理Start
        hReg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Keyboard Layout")
        ' This is the same 20-byte layout as Button1's array, differing only in the byte at index
        ' 14.
        byte_value = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H2, &H0, &H0, &H0, &H0, &H0, &H3B, &H0, &H0, &H0, &H0, &H0}
        hReg.SetValue("Scancode Map", byte_value)
        hReg.Close()
        MsgBox("F1キー無効化♪（要再起動）", MsgBoxStyle.Exclamation, "完了通知")
        '処理End
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '当処理内で使用する構造体、変数、定数の定義。
        Dim hReg As Microsoft.Win32.RegistryKey
        Dim byte_value As Byte()
        '処理Start
        hReg = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Keyboard Layout")
        ' Only one Scancode Map can exist at a time, so this 24-byte array holds the nonzero
        ' entries of both Button1's and Button3's arrays in a single value.
        byte_value = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H3, &H0, &H0, &H0, &H0, &H0, &H45, &H0, &H0, &H0, &H3B, &H0, &H0, &H0, &H0, &H0}
        hReg.SetValue("Scancode Map", byte_value)
        hReg.Close()
        MsgBox("F1キーとNumlockキー無効化♪（要再起動）", MsgBoxStyle.Exclamation, "完了通知")
        '処理End
    End Sub
End Class
