Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Globals, constants and record types shared by every form of the program.
''' </summary>
Module Variabili_Costanti

#Region "Types"

    ''' <summary>
    ''' One controller operand (DATA, FLAG, TIMER, ...) with its symbol and comment.
    ''' </summary>
    Public Class StrutturaOperandi
        Public Indirizzo As String = String.Empty
        Public Simbolico As String = String.Empty
        Public Commento As String = String.Empty
    End Class

    ''' <summary>
    ''' One variable of the debugger's watch list: address, display type and width.
    ''' </summary>
    Public Class StrutturaVarDebug
        ''' <summary>
        ''' Each new entry reads Separatore when it is created, so Separatore must be set before any
        ''' debug list is built.
        ''' </summary>
        Public Indirizzo As String = "DATA" & Separatore & "00"
        Public Tipo As String = "WORD"
        ''' <summary>
        ''' Compared as WORD_WIDE, LONG_WIDE or anything else (floating point); LONG_WIDE also
        ''' widens the write prompt to ten digits.
        ''' </summary>
        Public Dimensione As String = "WORD_WIDE"
    End Class

    ''' <summary>
    ''' Width of the displayed variables (Flg_Dimension).
    ''' </summary>
    Public Enum WordType As Byte
        Word = 0
        [Long] = 1
        FloatingPoint = 2
    End Enum

#End Region

#Region "Controller word addresses"

    ' Base words of the bit areas, timers and counters, above the largest DATA area (12288 words,
    ' Plc 3) and clear of the RTF block at 4000.
    Public Const INP_ADDR As Integer = 13000
    ''' <summary>
    ''' The gap to the next base bounds each area, for example inputs from 13000 to 13009 and
    ''' outputs from 13010 to 13099.
    ''' </summary>
    Public Const OUT_ADDR As Integer = 13010
    Public Const FLAG_ADDR As Integer = 13100
    Public Const SYS_ADDR As Integer = 13300
    Public Const TIM_ADDR As Integer = 13400
    Public Const CNT_ADDR As Integer = 13700

#End Region

#Region "Language, paths and tables"

    ''' <summary>
    ''' Keyed by numeric text id; a missing id throws on lookup.
    ''' </summary>
    Public ResourcesLang As Dictionary(Of Integer, String)
    Public WorkDirectory As String
    Public Separatore As String

    Public ElencoOperandi As List(Of StrutturaOperandi)
    Public SaveElencoOperandi As List(Of StrutturaOperandi)
    Public ElencoBIT_DATA As Dictionary(Of String, List(Of StrutturaOperandi))
    Public IdOperandi As Dictionary(Of String, Integer)
    Public IdSimbolico As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Row n of both debug grids maps to entry n; DATA, EEPROM and flash views clear and refill it.
    ''' </summary>
    Public ElencoDebug As List(Of StrutturaVarDebug)
    ''' <summary>
    ''' Holds the custom list while a fixed view replaces ElencoDebug, and is copied back entry by
    ''' entry.
    ''' </summary>
    Public TmpElencoDebug As List(Of StrutturaVarDebug)
    ''' <summary>
    ''' One reading per ElencoDebug row, possibly shorter than the list; Nothing entries are skipped
    ''' by the timer.
    ''' </summary>
    Public ValueDATA() As String

    ''' <summary>
    ''' NumDATA sets how many fixed DATA entries are generated, named DATA plus Separatore plus 00,
    ''' 01 and so on.
    ''' </summary>
    Public NumDATA, NumFLAG, NumSYS, NumCNT, NumTIM, NumNVDATA, NumRTF As Integer
    Public NumINP, NumOUT, NumKEY, NumLED, NumExpINP, NumExpOUT, NumFRZ As Integer

#End Region

#Region "Links and files"

    Public FileWriter As StreamWriter
    ''' <summary>
    ''' Recreated on every debugger start, overwriting the log at PathFileLog.
    ''' </summary>
    Public DebugWriter As StreamWriter
    ''' <summary>
    ''' Left as Nothing after a log download ends.
    ''' </summary>
    Public ComRS232 As SerialPort
    Public ClientSocket As TcpClient
    Public ServerStream As NetworkStream
    Public ServerAddress As String
    Public PortNumber As Integer
    ''' <summary>
    ''' Joined before a restart so two polling threads never run together.
    ''' </summary>
    Public ThreadTx As Thread

#End Region

#Region "Flag"

    Public FlgStartDebug, FlgOnLoad, FlgDebugRemoto, FlgRdWrMemory, FlgOK, FlgAnnulla, FlgClose As Boolean
    Public FlgWrite, FlgScriviFileLog, FlgSaveCheckLog, FlgChangeSimb, FlgModemConnesso As Boolean
    Public FlgFirstDebug, FlgErrorDebug, Flg_All As Boolean
    ''' <summary>
    ''' 0 DATA, 1 EEPROM, 2 flash; Load sets 99 so Cambio_Memoria always takes a branch.
    ''' </summary>
    Public Flg_Memory As Integer
    ''' <summary>
    ''' Holds a WordType value.
    ''' </summary>
    Public Flg_Dimension As Byte

#End Region

#Region "Debugger and prompts"

    ''' <summary>
    ''' Capped at 65535, or at UInt32.MaxValue in the flash view.
    ''' </summary>
    Public Ini_Addr As Long
    Public IdWrite As Integer
    ''' <summary>
    ''' Set with FlgWrite by the grid click; the value is sent elsewhere.
    ''' </summary>
    Public WriteVal As Long
    ''' <summary>
    ''' An empty answer means no write.
    ''' </summary>
    Public Risposta As String = String.Empty
    Public Risp_ETH(3) As Long
    Public ImgBackRichiesta As Integer
    Public MaxValueRichiesta As Long
    Public Sel_Elenco As String = String.Empty
    Public Simb_Elenco As String = String.Empty
    Public IdElenco As String = String.Empty
    Public ObjElenco As Integer
    Public MessaggioDebug As String = String.Empty
    Public TitoloDebug As String = String.Empty
    Public Messaggio, Titolo, LabelStato, DatiCOM, NomeElencoVarDebug As String
    Public TCP_Client_IP As String = String.Empty
    Public TCP_Client_Port As String = String.Empty
    Public FaseApriFile As Integer
    Public Id As Integer
    Public TmpNomeVar As String
    Public TimeStart As DateTime
    Public CounterMilliSec, RefMilliSec As Double
    Public Val_Float As Double
    Public MainFirstDisplayedScrollingRowIndex, DisplayedRowCount As Integer

#End Region

End Module
