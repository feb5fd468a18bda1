Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module ModCommon
    'Velmex VXM Drivers and Filters
    Public VXM As ClsDriverVxm
    Public VxmCommandFilter As ClsVxmCommands

    'Global Utilities
    Public Pause As ClsTimeDelay

    Public Sub Main_Renamed()

        'Initialize all dlls necessary
        VXM = New ClsDriverVxm
        VxmCommandFilter = New ClsVxmCommands

        'Time Delay
        Pause = New ClsTimeDelay

        '----------- Load Dlls needed for this Example -------------
        'Windows 95/98/NT Fix
        Dim slash As String
        ' A separator is added only when the path lacks a trailing backslash, so the file name is
        ' never joined with a doubled backslash.
        slash = Right(VB6.GetPath, 1)
        If slash = "\" Then
            'Velmex VXM Serial Driver
            Call VXM.LoadDriver(VB6.GetPath & "Velmex VXM Serial Driver.dll")

            'Motor Move with BoundSmart Filter
            Call VxmCommandFilter.LoadDll(VB6.GetPath & "Velmex VXM Commands.dll")
        Else
            'Velmex VXM Serial Driver
            Call VXM.LoadDriver(VB6.GetPath & "\" & "Velmex VXM Serial Driver.dll")

            'Motor Move with BoundSmart Filter
            Call VxmCommandFilter.LoadDll(VB6.GetPath & "\" & "Velmex VXM Commands.dll")
        End If

    End Sub

    ''' <summary>
    ''' Main_Renamed must have run first. VXM and VxmCommandFilter are used here without a check for
    ''' Nothing.
    ''' </summary>
    Public Sub EndMain()

        'Unload all loaded drivers and dlls
        Call VXM.UnLoadDriver()
        ' The libraries are unloaded before the references are dropped.
        Call VxmCommandFilter.UnLoadDll()

        'Kill all objects
        VXM = Nothing
        VxmCommandFilter = Nothing
        Pause = Nothing

    End Sub

End Module
