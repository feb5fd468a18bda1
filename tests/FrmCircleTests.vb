''' <summary>One test a job, through the form as the program joins it. Forms need a display.</summary>
Public Class FrmCircleTests

    ''' <summary>
    ''' Main runs a message loop that returns only once the form closes, so this Idle handler
    ''' inspects the running form and then closes it; it removes itself first so later idle events
    ''' do not run it again.
    ''' </summary>
    <Fact> Public Sub MainStartsTheDefaultFormWithNotesAndLibrariesLoaded()
        Dim Errors As New List(Of Exception)
        Dim OnError As New System.Threading.ThreadExceptionEventHandler(Sub(s, e) Errors.Add(e.Exception))
        Dim Running As FrmCircle = Nothing, IsDefault As Boolean, Notes As String = Nothing, Loaded As Boolean, HasPicture As Boolean
        Dim OnIdle As EventHandler = Nothing
        OnIdle = Sub(s, e)
                     RemoveHandler Application.Idle, OnIdle
                     Running = Application.OpenForms.OfType(Of FrmCircle)().Single()
                     IsDefault = Running Is FrmCircle.DefInstance
                     Notes = Running.LblInstructions.Text
                     Loaded = ModCommon.VXM IsNot Nothing AndAlso ModCommon.VxmCommandFilter IsNot Nothing AndAlso ModCommon.Pause IsNot Nothing
                     HasPicture = Running.PicMotorConfig.Image IsNot Nothing
                     Running.Close()
                 End Sub
        FrmCircle.DefInstance = Nothing
        ' Exceptions thrown in form event handlers are raised through ThreadException, so they are
        ' collected here and checked to be empty after Main returns.
        AddHandler Application.ThreadException, OnError
        AddHandler Application.Idle, OnIdle
        FrmCircle.Main()
        RemoveHandler Application.ThreadException, OnError

        Assert.Empty(Errors)
        Assert.True(IsDefault)
        Assert.StartsWith("Example Notes:" & vbNewLine & Space(5) & "1.) Motors must be connected", Notes)
        Assert.True(Loaded)
        Assert.True(HasPicture)
    End Sub

    <Fact> Public Sub RunExampleShowsTheProgramAndSendsItOnEachClick()
        ' The driver's PortOpen appends to the file named by the COM1 variable, so an empty temp
        ' file here records every byte the form sends to port 1.
        Dim PortFile As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("COM1", PortFile)
        Using Form As New FrmCircle
            Form.Show()
            Form.CmdExampleRun.PerformClick()
            Form.CmdExampleRun.PerformClick()

            Dim Program As String = Form.LoadCommand()
            ' Each click sends the on-line command F, the program, then Q, and the file is only
            ' appended to, so two clicks leave that sequence twice.
            Assert.Equal("F" & Program & "Q" & "F" & Program & "Q", IO.File.ReadAllText(PortFile))
            ' The expected text drops the final comma and puts each command on its own line, so
            ' "E,[," becomes "E", CR LF, "[".
            Assert.Equal(Program.TrimEnd(","c).Replace(",", vbCrLf), Form.TxtCommandsSent.Text)
            Assert.Same(Cursors.Default, Form.Cursor)
            Form.Close()
        End Using
        IO.File.Delete(PortFile)
    End Sub

    <Fact> Public Sub ClosingUnloadsTheLibrariesAndIsNotCancelled()
        Dim Form As New FrmCircle
        Form.Show()
        Form.Close()

        ' The form must really close, so disposal shows that closing was not cancelled.
        Assert.True(Form.IsDisposed)
        Assert.Null(ModCommon.VXM)
        Assert.Null(ModCommon.VxmCommandFilter)
        Assert.Null(ModCommon.Pause)
    End Sub

    <Fact> Public Sub LoadCommandHoldsBothPartsInOrder()
        Using Form As New FrmCircle
            Dim Program As String = Form.LoadCommand()
            ' The three checks cover the start, middle and end of the program, which is two parts
            ' joined in this order.
            Assert.StartsWith("E,[,PM-1,A1M10,S1M57,I3,U0,U77,", Program)
            Assert.Contains(",S1M57,I-3,U99,],PM-4,S1M57,I3,S1M153,I8,", Program)
            Assert.EndsWith(",S1M1999,I62,U92,I44,PM-0,PMA1,A2M5,I2M400,P2,U5,JM1,U4,I2M-400,", Program)
        End Using
    End Sub

    <Fact> Public Sub DefInstanceReplacesADisposedForm()
        Dim First As FrmCircle = FrmCircle.DefInstance
        Assert.Same(First, FrmCircle.DefInstance)
        First.Dispose()

        Dim Second As FrmCircle = FrmCircle.DefInstance
        ' DefInstance keeps returning the same form until it is disposed, then it gives back a
        ' new, undisposed one.
        Assert.NotSame(First, Second)
        Assert.False(Second.IsDisposed)
        Second.Dispose()
    End Sub

End Class
