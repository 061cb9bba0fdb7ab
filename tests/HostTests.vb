Imports Xunit

''' <summary>
''' The tool jobs against the stand-in hosts: the disk finder, format through FormatTool.bat, DLoad,
''' and the upgrade's refusals.
''' </summary>
Public Class HostTests

    <Fact>
    Public Sub DriveFinderFindsTheDriveWhoseModelMatches()
        ' Plug gives a fresh working folder holding the drive folder "E:" and an "E:.model" file
        ' with the tool's model, so the stubbed WMI search lists E: as a disk of that model.
        StandInTool.Plug(3, 5, RegionConfiguration.EUROPE)
        ' A second disk, F:, with another model makes the finder choose by model rather than take
        ' any listed disk.
        IO.Directory.CreateDirectory("F:")
        IO.File.WriteAllText("F:.model", "Another USB Device")

        Dim finder As New OptacDriveFinder
        Assert.True(finder.Found())
        ' The letter is the logical disk's DeviceID, which the stub takes from the folder's name.
        Assert.Equal("E:", finder.GetToolDriveLetter())
    End Sub

    <Fact>
    Public Sub DriveFinderPassesOverADriveWhoseModelDiffers()
        StandInTool.Plug(3, 5, RegionConfiguration.EUROPE)
        ' Overwriting E:'s model leaves no listed disk with the tool's model, so Found is False.
        IO.File.WriteAllText("E:.model", "Another USB Device")

        Assert.False(New OptacDriveFinder().Found())
    End Sub

    <Fact>
    Public Sub FormatEmptiesTheDriveAndKeepsTheToolFiles()
        StandInTool.Plug(3, 5, RegionConfiguration.SPAIN)
        MiniCD.Tool.Reset()
        ' These are the tool files' bytes before the format, so the test can show afterwards that
        ' they come back byte for byte.
        Dim settings As Byte() = IO.File.ReadAllBytes("E:/settings.dat")
        Dim configuration As Byte() = IO.File.ReadAllBytes("E:/configuration.dat")
        ' The format must remove this file.
        IO.File.WriteAllText("E:/old.txt", "")
        Dim raised As String = Nothing
        Dim formatter As New ToolFormatter(MiniCD.DriveFinder, New FormatFileHandler, New FormatProcess)
        ' Keeps the StateEvent of the last OnNext, which stays Nothing if the formatter never
        ' moves on.
        AddHandler formatter.OnNext, Sub(sender, e) raised = e.StateEvent

        formatter.Start()

        Assert.Equal("OnNext", raised)
        Assert.False(IO.File.Exists("E:/old.txt"))
        Assert.Equal(settings, IO.File.ReadAllBytes("E:/settings.dat"))
        Assert.Equal(configuration, IO.File.ReadAllBytes("E:/configuration.dat"))
    End Sub

    <Fact>
    Public Sub FormatRaisesErrorWhenFormatFails()
        StandInTool.Plug(3, 5, RegionConfiguration.SPAIN)
        ' The PATH as it was, put back in the Finally.
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Dim raised As String = Nothing
        Dim formatter As New ToolFormatter(MiniCD.DriveFinder, New FormatFileHandler, New FormatProcess)
        AddHandler formatter.OnError, Sub(sender, e) raised = e.StateEvent

        ' With no format on PATH, FormatTool.bat ends with a non-zero code.
        Environment.SetEnvironmentVariable("PATH", String.Join(":", path.Split(":"c).Where(Function(folder) Not IO.File.Exists(IO.Path.Combine(folder, "format")))))
        Try
            ' OK closes the error message; any later dialog is cancelled and listed, so the test
            ' checks Texts with Contains.
            Using answerer As New ModalAnswerer(DialogResult.OK)
                formatter.Start()
                Assert.Contains(Global.MiniCD.My.Resources.ErrorFormatting, answerer.Texts)
            End Using
        Finally
            ' The PATH is restored even when an assertion fails, or later tests would run without
            ' format on it.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try

        Assert.Equal("OnError", raised)
    End Sub

    <Fact>
    Public Sub UpgradeWritesTheImageToTheToolOnItsPort()
        StandInTool.Plug(3, 5, RegionConfiguration.EUROPE)
        ' The folder COM3 stands for the tool's port; the upgrade is expected to write the image
        ' file into it.
        IO.Directory.CreateDirectory("COM3")
        ' The image lives in the test's own folder, beside E:.
        Dim image As String = IO.Path.Combine(StandInTool.Folder, "optac.mot")
        IO.File.WriteAllText(image, "S0 image")
        Dim raised As String = Nothing
        Dim upgrader As New ToolUpgrader
        AddHandler upgrader.OnNext, Sub(sender, e) raised = e.StateEvent

        upgrader.Start(image)

        Assert.Equal("OnNext", raised)
        Assert.Equal("S0 image", IO.File.ReadAllText("COM3/optac.mot"))
    End Sub

    <Fact>
    Public Sub UpgradeEndsInErrorWhenTheServiceGivesNoIdAndTheUserCancels()
        ' No Plug here: the tool's version 3.4 is set in memory only.
        Tool.ConfigurationDat = New ConfigurationDat With {.MajorVersion = 3, .MinorVersion = 4}
        Dim raised As String = Nothing
        Dim upgrader As New ToolUpgrader
        AddHandler upgrader.OnError, Sub(sender, e) raised = e.StateEvent

        Using service As New StandInServiceScope(), answerer As New ModalAnswerer(DialogResult.Cancel)
            upgrader.Start()
            ' Equal with a one-item array means the connection-failure message must be the only
            ' dialog, and Cancel answers it.
            Assert.Equal({Global.MiniCD.My.Resources.ServerConnectionFailed}, answerer.Texts)
        End Using

        Assert.Equal("OnError", raised)
    End Sub

    ''' <summary>
    ''' The service screen reads the firmware folder from the registry; without it nothing is written.
    ''' </summary>
    <Fact>
    Public Sub ServiceScreenRestoreWritesNothingWithoutTheFirmwareFolder()
        Const key As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\OPTAC Tool Configuration.exe"
        ' Keeps the key's default value, Nothing if the key is absent, to put back afterwards.
        Dim kept As Object = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\" & key, "", Nothing)
        ' False lets the delete pass quietly when the key does not exist.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(key, False)
        Dim log As String = IO.Path.Combine(IO.Path.GetTempPath(), "Logfile" & Now.DayOfYear & ".txt")
        ' Counts the day's log lines before the click, so the test can show that nothing was
        ' added.
        Dim logged As Integer = If(IO.File.Exists(log), IO.File.ReadLines(log).Count(), 0)
        Dim screen As New BackDoor
        screen.Show()
        Try
            Using answerer As New ModalAnswerer(DialogResult.OK)
                screen.btnUpgrade3x.PerformClick()
                Assert.Equal({Global.MiniCD.My.Resources.UpgradeFailed}, answerer.Texts)
            End Using
            Assert.True(screen.Visible)
            Assert.Equal(logged, If(IO.File.Exists(log), IO.File.ReadLines(log).Count(), 0))
        Finally
            screen.Hide()
            ' Puts the value back only if there was one; an absent key stays absent.
            If kept IsNot Nothing Then Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\" & key, "", kept)
        End Try
    End Sub

    <Fact>
    Public Sub UpgradeFailsAfterNineAttemptsWhenTheImageIsMissing()
        StandInTool.Plug(3, 5, RegionConfiguration.EUROPE)
        IO.Directory.CreateDirectory("COM3")
        ' The image path is never created, so every write attempt finds no file.
        Dim image As String = IO.Path.Combine(StandInTool.Folder, "optac.mot")
        Dim raised As String = Nothing
        Dim upgrader As New ToolUpgrader
        AddHandler upgrader.OnError, Sub(sender, e) raised = e.StateEvent

        Using service As New StandInServiceScope(), answerer As New ModalAnswerer(DialogResult.OK)
            upgrader.Start(image)
            Assert.Contains(Global.MiniCD.My.Resources.UpgradeFailed, answerer.Texts)
        End Using

        Assert.Equal("OnError", raised)
        ' The DLoad stand-in writes one line per attempt to the day's log in the temp folder.
        Dim log As String = IO.Path.Combine(IO.Path.GetTempPath(), "Logfile" & Now.DayOfYear & ".txt")
        ' Only lines naming this test's image count; the path holds a new Guid folder, so earlier
        ' runs' lines in the same log do not.
        Assert.Equal(9, IO.File.ReadLines(log).Count(Function(line) line.Contains(image)))
    End Sub

End Class
