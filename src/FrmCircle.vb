''' <summary>
''' Shows a form whose load step fills an instruction label and loads the driver and command
''' libraries through ModCommon, and whose close step unloads them again. Clicking the run button
''' takes a fixed comma-separated command string from LoadCommand, shows a formatted copy in a text
''' box, and sends the raw string through the shared VXM driver between opening and closing a port.
''' The shared VXM and VxmCommandFilter objects exist only between Main_Renamed at load and EndMain
''' at close, so the button handler depends on the load having run first.
''' </summary>
Friend Class FrmCircle
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Cached form returned by DefInstance; it is replaced whenever it is Nothing or disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As FrmCircle
    ''' <summary>
    ''' True only while DefInstance is constructing a new form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Runs a new FrmCircle as the application's message loop; this instance is not stored in
    ''' m_vb6FormDefInstance, so a later DefInstance read builds a separate form.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New FrmCircle())
    End Sub

    Public Shared Property DefInstance() As FrmCircle
        Get
            ' A disposed form cannot be shown again, so after the form is closed the next read
            ' creates and caches a fresh one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New FrmCircle()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As FrmCircle)
            ' Stores the given form as is, including Nothing, which makes the next Get create a
            ' new one.
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub FrmCircle_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Msg As String

        ' Builds the instruction text line by line; Space(5) indents each note and Space(10)
        ' indents its sub-line further.
        Msg = "Example Notes:" & vbNewLine
        Msg = Msg & Space(5) & "1.) Motors must be connected as seen below" & vbNewLine
        Msg = Msg & Space(5) & "2.) Output 2 on VXM#1 must be connected to Input 1 of VXM#2" & vbNewLine
        Msg = Msg & Space(10) & "(VXM#1 - Pin 15 to VXM#2 - Pin 5 "

        LblInstructions.Text = Msg

        ' Creates the shared driver, filter and delay objects and loads both libraries from the
        ' application folder, adding a backslash only when the path lacks one; the run button uses
        ' VXM and VxmCommandFilter, so this must happen before any click.
        Call Main_Renamed()

    End Sub

    ''' <summary>
    ''' Unloads the libraries on close. This handler never cancels the close.
    ''' </summary>
    Private Sub FrmCircle_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' After this, VXM, VxmCommandFilter and Pause are Nothing, so nothing on this form may
        ' call them once closing has begun.
        Call EndMain()
    End Sub

    Private Sub CmdExampleRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExampleRun.Click
        Dim ImportFile As String

        ' The wait cursor stays until every call below returns, since the handler runs them one
        ' after another on the UI thread.
        Me.Cursor = Cursors.WaitCursor

        ImportFile = LoadCommand()

        With Me
            ' The formatted text is only displayed; what reaches the port is the unformatted
            ' ImportFile.
            .TxtCommandsSent.Text = VxmCommandFilter.AutoFormatCommands(ImportFile, 1)
        End With

        With VXM
            .DebugWindowShow()

            ' The port is opened and brought online before sending, and the teardown below runs in
            ' reverse order: offline, then close, then hide the debug window.
            .PortOpen(1, 9600)
            .BringOnline()

            .SendCommandsToPort(ImportFile)

            .BringOffline()
            .PortClose()

            .DebugWindowHide()
        End With

        Me.Cursor = Cursors.Default
    End Sub

    Public Function LoadCommand() As String

        Dim ImportFile As String

        ' Despite its name, ImportFile is filled from a fixed literal, not read from a file;
        ' tokens are separated by commas, and this first piece ends with a comma.
        ImportFile = "E,[,PM-1,A1M10,S1M57,I3,U0,U77,S1M153,I8,S1M267,I14,S1M363,I19,S1M458,I24," & _
                           "S1M575,I30,S1M667,I35,S1M762,I40,S1M856,I45,S1M955,I50,S1M1051," & _
                           "I55,S1M1131,I59,S1M1221,I64,S1M1295,I68,S1M1375,I72,S1M1452,I76," & _
                           "S1M1524,I80,S1M1584,I83,S1M1649,I86,S1M1701,I89,S1M1757,I92," & _
                           "S1M1807,I95,S1M1849,I97,S1M1886,I99,S1M1916,I100,S1M1947,I102," & _
                           "S1M1967,I103,S1M1982,I104,S1M1994,I104,S1M1999,I106,J2,]," & _
                           "PM-1,A1M10,U15,U77,S1M1999,I106,U14,S1M1994,I104,S1M1982,I104," & _
                           "S1M1967,I103,S1M1947,I102,S1M1916,I100,S1M1886,I99,S1M1849,I97," & _
                           "S1M1807,I95,S1M1757,I92,S1M1701,I89,S1M1649,I86,S1M1584,I83," & _
                           "S1M1524,I80,S1M1452,I76,S1M1375,I72,S1M1295,I68,S1M1221,I64," & _
                           "S1M1131,I59,S1M1051,I55,S1M955,I50,S1M856,I45,S1M762,I40," & _
                           "S1M667,I35,S1M575,I30,S1M458,I24,S1M363,I19,S1M267,I14," & _
                           "S1M153,I8,S1M57,I3,J2," & _
                           "[,PM-2,S1M1999,I106,S1M1994,I104,S1M1982,I104,S1M1967,I103," & _
                           "S1M1947,I102,S1M1916,I100,S1M1886,I99,S1M1849,I97,S1M1807,I95," & _
                           "S1M1757,I92,S1M1701,I89,S1M1649,I86,S1M1584,I83,S1M1524,I80," & _
                           "S1M1452,I76,S1M1375,I72,S1M1295,I68,S1M1221,I64,S1M1131,I59," & _
                           "S1M1051,I55,S1M955,I50,S1M856,I45,S1M762,I40,S1M667,I35,S1M575,I30," & _
                           "S1M458,I24,S1M363,I19,S1M267,I14,S1M153,I8,S1M57,I3,J3,]," & _
                           "PM-2,S1M57,I-3,S1M153,I-8,S1M267,I-14,S1M363,I-19,S1M458,I-24," & _
                           "S1M575,I-30,S1M667,I-35,S1M762,I-40,S1M856,I-45,S1M955,I-50," & _
                           "S1M1051,I-55,S1M1131,I-59,S1M1221,I-64,S1M1295,I-68,S1M1375,I-72," & _
                           "S1M1452,I-76,S1M1524,I-80,S1M1584,I-83,S1M1649,I-86,S1M1701,I-89," & _
                           "S1M1757,I-92,S1M1807,I-95,S1M1849,I-97,S1M1886,I-99,S1M1916,I-100," & _
                           "S1M1947,I-102,S1M1967,I-103,S1M1982,I-104,S1M1994,I-104," & _
                           "S1M1999,I-106,J3," & _
                           "[,PM-3,S1M57,I-3,S1M153,I-8,S1M267,I-14,S1M363,I-19,S1M458,I-24," & _
                           "S1M575,I-30,S1M667,I-35,S1M762,I-40,S1M856,I-45,S1M955,I-50," & _
                           "S1M1051,I-55,S1M1131,I-59,S1M1221,I-64,S1M1295,I-68,S1M1375,I-72," & _
                           "S1M1452,I-76,S1M1524,I-80,S1M1584,I-83,S1M1649,I-86,S1M1701,I-89," & _
                           "S1M1757,I-92,S1M1807,I-95,S1M1849,I-97,S1M1886,I-99,S1M1916,I-100," & _
                           "S1M1947,I-102,S1M1967,I-103,S1M1982,I-104,S1M1994,I-104," & _
                           "S1M1999,I-106,J4,]," & _
                           "PM-3,S1M1999,I-106,S1M1994,I-104,S1M1982,I-104,S1M1967,I-103," & _
                           "S1M1947,I-102,S1M1916,I-100,S1M1886,I-99,S1M1849,I-97,S1M1807,I-95," & _
                           "S1M1757,I-92,S1M1701,I-89,S1M1649,I-86,S1M1584,I-83,S1M1524,I-80," & _
                           "S1M1452,I-76,S1M1375,I-72,S1M1295,I-68,S1M1221,I-64,S1M1131,I-59," & _
                           "S1M1051,I-55,S1M955,I-50,S1M856,I-45,S1M762,I-40,S1M667,I-35," & _
                           "S1M575,I-30,S1M458,I-24,S1M363,I-19,S1M267,I-14,S1M153,I-8," & _
                           "S1M57,I-3,J4,[," & _
                           "PM-4,S1M1999,I-106,S1M1994,I-104,S1M1982,I-104,S1M1967,I-103," & _
                           "S1M1947,I-102,S1M1916,I-100,S1M1886,I-99,S1M1849,I-97," & _
                           "S1M1807,I-95,S1M1757,I-92,S1M1701,I-89,S1M1649,I-86,S1M1584,I-83," & _
                           "S1M1524,I-80,S1M1452,I-76,S1M1375,I-72,S1M1295,I-68,S1M1221,I-64," & _
                           "S1M1131,I-59,S1M1051,I-55,S1M955,I-50,S1M856,I-45,S1M762,I-40," & _
                           "S1M667,I-35,S1M575,I-30,S1M458,I-24,S1M363,I-19,S1M267,I-14," & _
                           "S1M153,I-8,S1M57,I-3,U99,],"

        ' Appends the second piece directly; because the first piece ends in ",", the join needs
        ' no added separator.
        ImportFile = ImportFile & "PM-4,S1M57,I3,S1M153,I8,S1M267,I14,S1M363,I19,S1M458,I24," & _
                           "S1M575,I30,S1M667,I35,S1M762,I40,S1M856,I45,S1M955,I50," & _
                           "S1M1051,I55,S1M1131,I59,S1M1221,I64,S1M1295,I68,S1M1375,I72," & _
                           "S1M1452,I76,S1M1524,I80,S1M1584,I83,S1M1649,I86,S1M1701,I89," & _
                           "S1M1757,I92,S1M1807,I95,S1M1849,I97,S1M1886,I99,S1M1916,I100," & _
                           "S1M1947,I102,S1M1967,I103,S1M1982,I104,S1M1994,I104," & _
                           "S1M1999,I62,U92,I44," & _
                           "PM-0,PMA1,A2M5,I2M400,P2,U5,JM1,U4,I2M-400,"

        ' Returns the same string on every call, so repeated runs send identical commands.
        LoadCommand = ImportFile

    End Function

End Class
