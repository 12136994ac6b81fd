<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time because they share the open-forms list, the default form instances and
''' the saved settings.
''' </summary>
Public Class JobTests

    ' Does the user's part on a timer's first tick, inside the message loop that runs then.
    Private Shared Sub OnTick(ByVal act As Action)
        ' A Windows Forms timer ticks only while a message loop runs, so the action waits until
        ' the code under test starts its loop.
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               ' Stopping before the action makes it run once only.
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub MessageProgramShowsItsBoxAndEndsWhenItCloses()
        Dim caption As String = Nothing
        OnTick(Sub()
                   ' The most recently opened form is taken as the program's box.
                   Dim box = Application.OpenForms(Application.OpenForms.Count - 1)
                   caption = box.Text
                   box.Close()
               End Sub)
        ' Main is static and non-public, so it is found by reflection; Invoke returns only once
        ' its loop ends after the box closes.
        Type.GetType("Infection.Program, Infection").GetMethod("Main", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {New String() {}})
        Assert.Equal("Message", caption)
    End Sub

    <Fact>
    Public Sub AppStartsForm1InTheSettingColourAndKeepsAChange()
        ' Reset makes the start colour the default, whatever earlier tests saved.
        Global.My.MySettings.Default.Reset()
        Dim main As Form = Nothing, startColour As Color, settingColour As Color
        OnTick(Sub()
                   main = Application.OpenForms(0)
                   startColour = main.BackColor
                   main.BackColor = Color.Red
                   settingColour = Global.My.MySettings.Default.BackColor
                   Global.My.MyProject.Forms.frmTips.Close()
                   main.Close()
               End Sub)
        Global.My.MyProject.Application.Run(New String() {})
        Assert.IsType(Of Infection.Form1)(main)
        Assert.Equal(Color.Black, startColour)
        Assert.Equal(Color.Red, settingColour)
        ' Reload rereads the stored settings, so Red here shows the change was saved.
        Global.My.MySettings.Default.Reload()
        Assert.Equal(Color.Red, Global.My.MySettings.Default.BackColor)
    End Sub

    <Fact>
    Public Sub TipsTakeTheMainWindowColourAtLoadOnly()
        Global.My.MySettings.Default.BackColor = Color.Green
        Dim main = Global.My.MyProject.Forms.Form1
        ' Showing the form runs its Load handler, which opens the tips window.
        main.Show()
        Dim tips = Global.My.MyProject.Forms.frmTips
        Try
            Assert.True(tips.Visible)
            Assert.Equal(Color.Green, tips.Label1.BackColor)
            Assert.Contains("Colour...", tips.Label1.Text)
            main.BackColor = Color.Blue
            Assert.Equal(Color.Green, tips.Label1.BackColor)
        Finally
            ' Closing both keeps these default instances from carrying into later tests.
            tips.Close()
            main.Close()
        End Try
    End Sub
End Class
