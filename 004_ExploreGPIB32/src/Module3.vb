''' <summary>
''' Shared public fields for GPIB work, plus a routine that turns the driver's last ibsta, iberr and
''' count values into readable text. gpiberr appends these values to the caller's message and leaves
''' the result both in the ByRef argument and in the module field RetMsg.
''' </summary>
Module Module3
  Public BD As Integer
  Public dev As Short
  Public addr As Short
  Public MODEL As Short
  Public bddev As Short
  Public NL As String
  ''' <summary>
  ''' Inside gpiberr the parameter Msg shadows this field, so that routine never changes the
  ''' module-level Msg.
  ''' </summary>
  Public Msg As String
  Public RetMsg As String
  Public Notice As String
  Public CmdStr As String
  Public UnTalk As String
  Public UnListen As String
  Public EventStatus As String
  Public Rdg As String
  Public NADDR As Short
  Public LSTNDEV, TALKDEV As String
  Public priaddr As Integer
  Public secaddr As Integer

  ''' <summary>
  ''' Because Msg is ByRef, the caller's string is extended in place, and the same text is copied
  ''' into RetMsg.
  ''' </summary>
  Public Sub gpiberr(ByRef Msg As String)

    Msg = Msg &
    ",  GPIB32Funcs.ibsta = &H" & Hex(GPIB32Funcs.ibsta) & " <"
    Dim s As String = ""

    ' Build ibsta information string.

    If (GPIB32Funcs.ibsta And &H8000) <> 0 Then s = s & "ERR "
    If (GPIB32Funcs.ibsta And &H4000) <> 0 Then s = s & "TIMO "
    If (GPIB32Funcs.ibsta And &H2000) <> 0 Then s = s & "END "
    If (GPIB32Funcs.ibsta And &H1000) <> 0 Then s = s & "SRQI "
    If (GPIB32Funcs.ibsta And &H800) <> 0 Then s = s & "RQS "
    If (GPIB32Funcs.ibsta And &H400) <> 0 Then s = s & "SPOLL "
    If (GPIB32Funcs.ibsta And &H200) <> 0 Then s = s & "EVENT "
    If (GPIB32Funcs.ibsta And &H100) <> 0 Then s = s & "CMPL "
    If (GPIB32Funcs.ibsta And &H80) <> 0 Then s = s & "LOK "
    If (GPIB32Funcs.ibsta And &H40) <> 0 Then s = s & "REM "
    If (GPIB32Funcs.ibsta And &H20) <> 0 Then s = s & "CIC "
    If (GPIB32Funcs.ibsta And &H10) <> 0 Then s = s & "ATN "
    If (GPIB32Funcs.ibsta And &H8) <> 0 Then s = s & "TACS "
    If (GPIB32Funcs.ibsta And &H4) <> 0 Then s = s & "LACS "
    If (GPIB32Funcs.ibsta And &H2) <> 0 Then s = s & "DTAS "
    If (GPIB32Funcs.ibsta And &H1) <> 0 Then s = s & "DCAS "

    ' Str puts a leading space before a non-negative number, so an iberr of 0 shows as " 0".
    Msg = Msg & "  " & s & " >, GPIB32Funcs.iberr = " & Str(GPIB32Funcs.iberr)

    ' Build iberr information string.
    s = ""
    If (GPIB32Funcs.iberr = EDVR) Then s = " EDVR <Op System Error>"
    If (GPIB32Funcs.iberr = ECIC) Then s = " ECIC <Not CIC>"
    If (GPIB32Funcs.iberr = ENOL) Then s = " ENOL <No Listener>"
    If (GPIB32Funcs.iberr = EADR) Then s = " EADR <Address error>"
    If (GPIB32Funcs.iberr = EARG) Then s = " EARG <Invalid argument>"
    If (GPIB32Funcs.iberr = ESAC) Then s = " ESAC <Not Sys Ctrlr>"
    If (GPIB32Funcs.iberr = EABO) Then s = " EABO <Operation aborted>"
    If (GPIB32Funcs.iberr = ENEB) Then s = " ENEB <No GPIB board>"
    If (GPIB32Funcs.iberr = EOIP) Then s = " EOIP <Async I/O in prg>"
    If (GPIB32Funcs.iberr = ECAP) Then s = " ECAP <No capability>"
    If (GPIB32Funcs.iberr = EFSO) Then s = " EFSO <File sys. error>"
    If (GPIB32Funcs.iberr = EBUS) Then s = " EBUS <Command error>"
    If (GPIB32Funcs.iberr = ESTB) Then s = " ESTB <Status byte lost>"
    If (GPIB32Funcs.iberr = ESRQ) Then s = " ESRQ <SRQ stuck on>"
    If (GPIB32Funcs.iberr = ETAB) Then s = " ETAB <Table Overflow>"
    ' The value printed after the ibcnt label is GPIB32Funcs.ibcntl.
    Msg = Msg & s & ", GPIB32Funcs.ibcnt = " & Str(GPIB32Funcs.ibcntl)
    RetMsg = Msg
  End Sub
End Module
