''' <summary>
''' Tests drive the application's main form by clicking its buttons while a 100 ms timer closes each
''' window that opens. They then read the Scancode Map value left under the Keyboard Layout key of a
''' registry redirected to a temporary folder. The shared constructor runs before any test, so every
''' test sees that redirected store.
''' </summary>
Public Class FormTests
    Private Const KeyboardLayout As String = "SYSTEM\CurrentControlSet\Control\Keyboard Layout"
    ''' <summary>
    ''' Caption expected on the box each button press opens; Press returns one caption per closed
    ''' box.
    ''' </summary>
    Private Const Done As String = "完了通知"

    ''' <summary>
    ''' Mono's registry is pointed at a new folder before it is first touched, holding the
    ''' Keyboard Layout key as Windows always has it, so no test writes the machine's own registry.
    ''' </summary>
    Shared Sub New()
        ' A random folder name makes each run start with no Scancode Map value present.
        Dim store As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(store, "LocalMachine", "system", "currentcontrolset", "control", "keyboard layout"))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", store)
    End Sub

    <Fact>
    Public Sub StartOpensTheKeyboardDisablerWindow()
        Dim title As String = Nothing
        Using closer As New Timer With {.Interval = 100}
            ' The tick arrives only once Run's message loop is going, and stopping the timer first
            ' keeps the handler from running twice.
            AddHandler closer.Tick, Sub()
                                        closer.Stop()
                                        If My.Forms.Form.Visible Then title = My.Forms.Form.Text
                                        ' Closing the main form ends Run, so the test can continue
                                        ' to its assertion.
                                        My.Forms.Form.Close()
                                    End Sub
            closer.Start()
            My.Application.Run(New String() {})
        End Using
        ' The title stays Nothing if the form was never visible, which fails this check.
        Assert.Equal("Keyboard Disabler", title)
    End Sub

    <Fact>
    Public Sub F1MapsScancode3BToNothing()
        Assert.Equal({Done}, Press(Function(window) window.Button3))
        Assert.Equal(New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H2, &H0, &H0, &H0, &H0, &H0, &H3B, &H0, &H0, &H0, &H0, &H0}, ScancodeMap())
    End Sub

    <Fact>
    Public Sub NumlockAfterF1LeavesOnlyTheNumlockMap()
        ' The second press must replace the value written by the first rather than add to it.
        Assert.Equal({Done, Done}, Press(Function(window) window.Button3, Function(window) window.Button1))
        Assert.Equal(New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H2, &H0, &H0, &H0, &H0, &H0, &H45, &H0, &H0, &H0, &H0, &H0}, ScancodeMap())
    End Sub

    <Fact>
    Public Sub F1AndNumlockMapsBothScancodes()
        Assert.Equal({Done}, Press(Function(window) window.Button4))
        Assert.Equal(New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H3, &H0, &H0, &H0, &H0, &H0, &H45, &H0, &H0, &H0, &H3B, &H0, &H0, &H0, &H0, &H0}, ScancodeMap())
    End Sub

    <Fact>
    Public Sub ResetDeletesTheMapAndTwiceIsHarmless()
        ' Each reset must still show the box, and afterwards the value is absent.
        Assert.Equal({Done, Done, Done}, Press(Function(window) window.Button4, Function(window) window.Button2, Function(window) window.Button2))
        Assert.Null(ScancodeMap())
    End Sub

    ''' <summary>
    ''' Shows the main form, presses the buttons one after another and closes each message box
    ''' that they open; returns the boxes' captions.
    ''' </summary>
    Private Shared Function Press(ByVal ParamArray buttons As Func(Of Form, Button)()) As List(Of String)
        Dim captions As New List(Of String)
        Using window As Form = My.Forms.Form, closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        ' Only one extra window is closed per tick, so several
                                        ' boxes are closed on successive ticks in the order
                                        ' listed.
                                        For Each box As System.Windows.Forms.Form In Application.OpenForms
                                            If box IsNot window Then
                                                captions.Add(box.Text)
                                                box.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            window.Show()
            closer.Start()
            For Each button As Func(Of Form, Button) In buttons
                ' If a click opens a modal box, that box's own loop lets the timer tick and close
                ' it, and only then does PerformClick return.
                button(window).PerformClick()
            Next
        End Using
        Return captions
    End Function

    Private Shared Function ScancodeMap() As Byte()
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyboardLayout)
            ' The key must exist, which the folder created in the constructor guarantees. A
            ' missing value comes back as Nothing.
            Return CType(key.GetValue("Scancode Map"), Byte())
        End Using
    End Function
End Class
