''' <summary>
''' The GPIB.INI configuration store, in the folder that the environment variable GPIBDIR names,
''' and the checks of the driver's installation. GPIB.INI holds a section a board, [Board0] to
''' [Board15], with its Name, its Serial and its numbered options (768 API_MODEL, 1 PRIMARY,
''' 3 TIMEOUT, ..., 1000 Active_Ctlr). Ibsta is 0 after a call that worked and ERR (32768) after one
''' that failed; Iberr then says why: 1000 GPIBDIR is not set, 1001 there is no GPIB.INI yet,
''' 1002 GPIB.INI cannot be read or written. The first argument of Ibconfig, Ibask and Ibname is
''' always 1, the GPIB.INI configuration; their write argument is 1 to write and 0 to read.
''' </summary>
Module AccessFuncs
    Public Ibsta As Integer
    Public Iberr As Integer
    Private ReadOnly Boards(15) As Dictionary(Of String, String)

    ' The driver's board searches: 1, with the serial written over the start of Sn, when there is
    ' an index-th board of that model, else 0.
    Public Declare Function USB1FindDev32 Lib "gpib-32.dll" (ByVal index As Integer, ByVal Sn As String) As Integer
    Public Declare Function USB2FindDev32 Lib "gpib-32.dll" (ByVal index As Integer, ByVal Sn As String) As Integer
    Public Declare Function LPCIFindDev32 Lib "gpib-32.dll" (ByVal index As Integer, ByVal Sn As String) As Integer

    Sub New()
        Clear()
    End Sub

    ' The board searches with Sn left holding the serial alone.
    Public Function USB1FindDev(ByVal index As Integer, ByRef Sn As String) As Integer
        USB1FindDev = USB1FindDev32(index, Sn)
        Sn = Trim(Sn)
    End Function

    Public Function USB2FindDev(ByVal index As Integer, ByRef Sn As String) As Integer
        USB2FindDev = USB2FindDev32(index, Sn)
        Sn = Trim(Sn)
    End Function

    Public Function LPCIFindDev(ByVal index As Integer, ByRef Sn As String) As Integer
        LPCIFindDev = LPCIFindDev32(index, Sn)
        Sn = Trim(Sn)
    End Function

    Private Function IniFile() As String
        Return IO.Path.Combine(Environ("GPIBDIR"), "GPIB.INI")
    End Function

    Private Sub Clear()
        For board = 0 To 15
            Boards(board) = New Dictionary(Of String, String)
        Next
    End Sub

    Private Function Stored(ByVal board As Integer, ByVal key As String) As String
        Stored = ""
        Boards(board).TryGetValue(key, Stored)
    End Function

    ''' <summary>
    ''' Reads GPIB.INI into the store.
    ''' </summary>
    Public Sub Ibload()
        Dim board As Integer
        Ibsta = 0
        If TestGpibDirEnvVar() = 0 Then
            Ibsta = 32768 : Iberr = 1000
        ElseIf TestGpibIniFile() = 0 Then
            Ibsta = 32768 : Iberr = 1001
        Else
            Clear()
            Try
                For Each line In IO.File.ReadAllLines(IniFile())
                    Dim pair() As String = line.Split("="c)
                    If line.StartsWith("[Board") Then
                        board = CInt(Val(Mid(line, 7)))
                    ElseIf pair.Length = 2 Then
                        Boards(board)(pair(0)) = pair(1)
                    End If
                Next
            Catch ex As Exception When TypeOf ex Is IO.IOException Or TypeOf ex Is UnauthorizedAccessException Or TypeOf ex Is IndexOutOfRangeException
                Ibsta = 32768 : Iberr = 1002
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the store to GPIB.INI.
    ''' </summary>
    Public Sub Ibsave()
        Dim text As New Text.StringBuilder()
        Ibsta = 0
        If TestGpibDirEnvVar() = 0 Then
            Ibsta = 32768 : Iberr = 1000
            Exit Sub
        End If
        For board = 0 To 15
            text.AppendLine("[Board" & board & "]")
            For Each pair In Boards(board)
                text.AppendLine(pair.Key & "=" & pair.Value)
            Next
        Next
        Try
            IO.File.WriteAllText(IniFile(), text.ToString())
        Catch ex As Exception When TypeOf ex Is IO.IOException Or TypeOf ex Is UnauthorizedAccessException
            Ibsta = 32768 : Iberr = 1002
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new GPIB.INI with all 16 boards empty.
    ''' </summary>
    Public Sub Ibcreate()
        Clear()
        Ibsave()
    End Sub

    Public Sub Ibconfig(ByVal config As Integer, ByVal board As Integer, ByVal opt As Integer, ByVal value As Integer)
        Boards(board)(CStr(opt)) = CStr(value)
        Ibsta = 0
    End Sub

    Public Sub Ibask(ByVal config As Integer, ByVal board As Integer, ByVal opt As Integer, ByRef value As Integer)
        value = CInt(Val(Stored(board, CStr(opt))))
        Ibsta = 0
    End Sub

    Public Sub Ibname(ByVal config As Integer, ByVal board As Integer, ByVal write As Integer, ByRef name As String)
        If write = 1 Then Boards(board)("Name") = name Else name = Stored(board, "Name")
        Ibsta = 0
    End Sub

    Public Sub IbSn(ByVal board As Integer, ByVal write As Integer, ByRef Sn As String)
        If write = 1 Then Boards(board)("Serial") = Sn Else Sn = Stored(board, "Serial")
        Ibsta = 0
    End Sub

    ''' <summary>
    ''' Hands each board the driver finds by name its stored driver options (those below 768).
    ''' </summary>
    Public Sub LoadGPIBConfig()
        Dim ud As Integer
        For board = 0 To 15
            GPIB32Funcs.ibfind("GPIB" & board, ud)
            If ud >= 0 Then
                For Each pair In Boards(board)
                    If Val(pair.Key) > 0 And Val(pair.Key) < 768 Then GPIB32Funcs.ibconfig(ud, CInt(pair.Key), CInt(pair.Value))
                Next
            End If
        Next
    End Sub

    Public Function TestGpibDirEnvVar() As Integer
        Return If(Environ("GPIBDIR") = "", 0, 1)
    End Function

    Public Function TestGpibIniFile() As Integer
        Return If(TestGpibDirEnvVar() = 1 AndAlso IO.File.Exists(IniFile()), 1, 0)
    End Function

    ''' <summary>
    ''' 1 when gpib-32.dll loads, else 0; then 16 when it lies in the current folder, 32 in the
    ''' system folder, 64 in the Windows folder and 128 in a folder of PATH.
    ''' </summary>
    Public Function TestGpibLib() As Integer
        Try
            GPIB32Funcs.ThreadIbsta()
        Catch ex As Exception When TypeOf ex Is DllNotFoundException Or TypeOf ex Is EntryPointNotFoundException
            Return 0
        End Try
        TestGpibLib = 1 Or Found(CurDir(), 16) Or Found(Environment.SystemDirectory, 32) Or
            Found(Environment.GetFolderPath(Environment.SpecialFolder.Windows), 64)
        For Each folder In Split(Environ("PATH"), IO.Path.PathSeparator)
            TestGpibLib = TestGpibLib Or Found(folder, 128)
        Next
    End Function

    Private Function Found(ByVal folder As String, ByVal bit As Integer) As Integer
        Return If(folder <> "" AndAlso IO.File.Exists(IO.Path.Combine(folder, "gpib-32.dll")), bit, 0)
    End Function
End Module
