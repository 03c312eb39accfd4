Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

''' <summary>
''' Tests of the trial countdown kept in a record file, and of the activation window talking to a
''' licence server started locally on a free loopback port.
''' </summary>
Public Class LicenceTests

    ' The trial file's record, as the trial-days class writes it.
    Private Structure TrialRecord
        ''' <summary>
        ''' FileGet and FilePut read and write these fields in their declared order, so the order
        ''' and types must stay as they are for ShiftDates to read and write the real record.
        ''' </summary>
        Dim ProgramName As String
        Dim StartDate As DateTime
        Dim LastCheck As DateTime
        Dim RemainingDays As Short
        Dim Threshold As Short
        Dim Limit As Short
        Dim ProgramCode As Short
    End Structure

    ''' <summary>
    ''' Each test gets its own new, empty temporary folder, and LicenseChecker.TrialFolder points at
    ''' it, so every test starts with no trial file and no two tests share one.
    ''' </summary>
    Private Shared Function NewTrialFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "renberel-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        RenbeRel.LicenseChecker.TrialFolder = folder
        Return folder & RenbeRel.StringResources.GetString(10498) & "RenbeRel.trial"
    End Function

    ' Moves the first program's start and last check by the given days, as if time had passed.
    Private Shared Sub ShiftDates(ByVal file As String, ByVal startDays As Integer, ByVal lastCheckDays As Integer)
        Dim record As New TrialRecord
        ' FreeFile returns a file number that is not in use yet, so this handle does not clash
        ' with another one.
        Dim n As Integer = FreeFile()
        FileOpen(n, file, OpenMode.Random)
        ' Record 1 is the first program's entry; only that record is moved.
        FileGet(n, record, 1)
        record.StartDate = record.StartDate.AddDays(startDays)
        record.LastCheck = record.LastCheck.AddDays(lastCheckDays)
        ' The changed record goes back into the same slot, so the next checker reads the moved
        ' dates.
        FilePut(n, record, 1)
        FileClose(n)
    End Sub

    <Fact>
    Public Sub TrialCountsDownFromTheFirstRunAndASetBackClockGainsNothing()
        Dim file As String = NewTrialFolder()
        Dim checker As New RenbeRel.LicenseChecker

        ' The first run creates the trial and reports all 15 days.
        Assert.Equal(15S, checker.IsActivated("PRODUCT", 15, 3, 1))
        ShiftDates(file, -4, -4)
        ' With both dates moved four days back, four days have passed: 15 - 4 = 11.
        Assert.Equal(11S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 15, 3, 1))
        ' The clock set back three days.
        ShiftDates(file, 3, 3)
        ' Taken at face value, a shift of three days forward would give 14; the count stays at 11,
        ' so days already counted are not given back.
        Assert.Equal(11S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 15, 3, 1))
        ' A new major version starts a new trial.
        Assert.Equal(15S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 15, 4, 0))
    End Sub

    <Fact>
    Public Sub AnExpiredTrialStaysAtZeroDays()
        Dim file As String = NewTrialFolder()

        Assert.Equal(4S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 4, 1, 0))
        ShiftDates(file, -5, -5)
        ' With 5 days gone on a 4-day limit, the result is 0, not a negative number.
        Assert.Equal(0S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 4, 1, 0))
        ShiftDates(file, 5, 5)
        ' Moving the dates forward again does not bring the expired trial back.
        Assert.Equal(0S, New RenbeRel.LicenseChecker().IsActivated("PRODUCT", 4, 1, 0))
    End Sub

    <Fact>
    Public Sub TheServerRefusesTheCodeTypedInTheActivationWindow()
        ' Binding port 0 lets the system pick a free port, which is read and then released for the
        ' server to take.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As HttpListener = LicenseServer.Program.Start(port, Nothing)
        Try
            DormetoLicense.DormetoApi.URLGS = "http://127.0.0.1:" & port
            Dim licence As New RenbeRel.Class_WPActivation
            licence.Init("990", "EN", DormetoLicense.DormetoApi.URLGS)
            ' The activation window is a private field, so it is reached by reflection in order to
            ' type into its code box.
            Dim window As TORMERIX.ActivationForm = CType(GetType(RenbeRel.Class_WPActivation).GetField("mFrmActivation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(licence), TORMERIX.ActivationForm)

            licence.Email = "user@example.com"
            window.ActivationCodeTextBox.Text = "ABCD-1234-EFGH"
            licence.ActivationAssembly()

            ' The server refuses the code, and the window's message label shows the status text.
            Assert.Equal("Forbidden", window.MessageLabel.Text)
        Finally
            ' Stopped in Finally so that a failed assertion still frees the listener and its port.
            server.Stop()
        End Try
    End Sub

End Class
