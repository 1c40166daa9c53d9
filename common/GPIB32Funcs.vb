Namespace Global.GpibDriver
    ''' <summary>
    ''' Binds the GPIB driver, gpib-32.dll, for every Visual Basic part. ibsta, iberr, ibcnt and ibcntl
    ''' read the status of the last call. Addresses are pad or pad + sad * 256 (sad 96 to 126), and
    ''' address lists end with -1. Its namespace is imported by each part, so that a part's own module
    ''' of the same member names comes first.
    ''' </summary>
    Public Module GPIB32Funcs
        ' The values iberr takes.
        Public Const EDVR As Integer = 0
        Public Const ECIC As Integer = 1
        Public Const ENOL As Integer = 2
        Public Const EADR As Integer = 3
        Public Const EARG As Integer = 4
        Public Const ESAC As Integer = 5
        Public Const EABO As Integer = 6
        Public Const ENEB As Integer = 7
        Public Const EOIP As Integer = 10
        Public Const ECAP As Integer = 11
        Public Const EFSO As Integer = 12
        Public Const EBUS As Integer = 14
        Public Const ESTB As Integer = 15
        Public Const ESRQ As Integer = 16
        Public Const ETAB As Integer = 20

        Public Declare Function ThreadIbsta Lib "gpib-32.dll" () As Integer
        Public Declare Function ThreadIberr Lib "gpib-32.dll" () As Integer
        Public Declare Function ThreadIbcnt Lib "gpib-32.dll" () As Integer
        Public Declare Function ThreadIbcntl Lib "gpib-32.dll" () As Long

        Public ReadOnly Property ibsta As Integer
            Get
                Return ThreadIbsta()
            End Get
        End Property

        Public ReadOnly Property iberr As Integer
            Get
                Return ThreadIberr()
            End Get
        End Property

        Public ReadOnly Property ibcnt As Integer
            Get
                Return ThreadIbcnt()
            End Get
        End Property

        Public ReadOnly Property ibcntl As Long
            Get
                Return ThreadIbcntl()
            End Get
        End Property

        ' 488.2 calls, on a board index.
        Public Declare Sub SendIFC Lib "gpib-32.dll" (ByVal board As Integer)
        Public Declare Sub DevClear Lib "gpib-32.dll" (ByVal board As Integer, ByVal addr As Short)
        Public Declare Sub Trigger Lib "gpib-32.dll" (ByVal board As Integer, ByVal addr As Short)
        Public Declare Sub ReadStatusByte Lib "gpib-32.dll" (ByVal board As Integer, ByVal addr As Short, ByRef result As Short)
        Public Declare Sub FindLstn Lib "gpib-32.dll" (ByVal board As Integer, ByVal padlist() As Short, ByVal resultlist() As Short, ByVal limit As Integer)
        Public Declare Sub AllSpoll Lib "gpib-32.dll" (ByVal board As Integer, ByVal addrlist() As Short, ByVal resultlist() As Short)
        Public Declare Sub FindRQS Lib "gpib-32.dll" (ByVal board As Integer, ByVal addrlist() As Short, ByRef result As Short)
        Public Declare Sub TestSRQ Lib "gpib-32.dll" (ByVal board As Integer, ByRef result As Short)
        Public Declare Sub EnableLocal Lib "gpib-32.dll" (ByVal board As Integer, ByVal addrlist() As Short)
        ' A String passed ByVal to a Declare is a buffer the driver may fill.
        Private Declare Sub SendBuffer Lib "gpib-32.dll" Alias "Send" (ByVal board As Integer, ByVal addr As Short, ByVal buffer As String, ByVal count As Integer, ByVal eotmode As Integer)
        Private Declare Sub ReceiveBuffer Lib "gpib-32.dll" Alias "Receive" (ByVal board As Integer, ByVal addr As Short, ByVal buffer As String, ByVal count As Integer, ByVal termination As Integer)

        ''' <summary>
        ''' Sends the whole string. eotmode 1 adds a line feed with EOI, 2 sets EOI on the last byte.
        ''' </summary>
        Public Sub Send(ByVal board As Integer, ByVal addr As Short, ByVal buffer As String, ByVal eotmode As Integer)
            SendBuffer(board, addr, buffer, Len(buffer), eotmode)
        End Sub

        ''' <summary>
        ''' Reads into the string's length, stopping after the termination byte (0 to 255) or at EOI
        ''' (256). ibcntl is the number of bytes read; the rest of the string keeps its contents.
        ''' </summary>
        Public Sub Receive(ByVal board As Integer, ByVal addr As Short, ByRef buffer As String, ByVal termination As Integer)
            ReceiveBuffer(board, addr, buffer, Len(buffer), termination)
        End Sub

        ' Traditional calls, on a board or device descriptor. Each returns ibsta.
        Private Declare Function ibfindName Lib "gpib-32.dll" Alias "ibfind" (ByVal name As String) As Integer
        Private Declare Function ibdevNew Lib "gpib-32.dll" Alias "ibdev" (ByVal board As Integer, ByVal pad As Integer, ByVal sad As Integer, ByVal tmo As Integer, ByVal eot As Integer, ByVal eos As Integer) As Integer
        Public Declare Function ibask Lib "gpib-32.dll" (ByVal ud As Integer, ByVal opt As Integer, ByRef value As Integer) As Integer
        Public Declare Function ibconfig Lib "gpib-32.dll" (ByVal ud As Integer, ByVal opt As Integer, ByVal value As Integer) As Integer
        Public Declare Function ibln Lib "gpib-32.dll" (ByVal ud As Integer, ByVal pad As Integer, ByVal sad As Integer, ByRef listen As Short) As Integer
        Public Declare Function iblines Lib "gpib-32.dll" (ByVal ud As Integer, ByRef lines As Short) As Integer
        Public Declare Function ibonl Lib "gpib-32.dll" (ByVal ud As Integer, ByVal v As Integer) As Integer
        Public Declare Function ibpad Lib "gpib-32.dll" (ByVal ud As Integer, ByVal v As Integer) As Integer
        Public Declare Function ibsre Lib "gpib-32.dll" (ByVal ud As Integer, ByVal v As Integer) As Integer
        Public Declare Function ibtmo Lib "gpib-32.dll" (ByVal ud As Integer, ByVal v As Integer) As Integer

        ''' <summary>
        ''' Sets ud to the descriptor of the board named "GPIBn", or -1.
        ''' </summary>
        Public Sub ibfind(ByVal name As String, ByRef ud As Integer)
            ud = ibfindName(name)
        End Sub

        ''' <summary>
        ''' Opens a device descriptor for pad and sad on the board and returns it in ud as well.
        ''' </summary>
        Public Function ibdev(ByVal board As Integer, ByVal pad As Integer, ByVal sad As Integer, ByVal tmo As Integer, ByVal eot As Integer, ByVal eos As Integer, ByRef ud As Integer) As Integer
            ud = ibdevNew(board, pad, sad, tmo, eot, eos)
            Return ud
        End Function
    End Module
End Namespace
