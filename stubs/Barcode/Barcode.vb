' Stand-in for the barcode scanner SDK and its device (namespaces Barcode and Symbol): only the
' types, members and enum values that Form1 names. Each setting is a plain property. While
' EnableScanner is True, each line on the program's standard input is one successful read.
Namespace Barcode
    Public Enum DisabledEnabled : Disabled : Enabled : [Default] : End Enum
    Public Enum AIM_MODE : [Default] = 255 : End Enum
    Public Enum AIM_TYPE : [Default] = 255 : End Enum
    Public Enum DPM_MODE : [Default] = 255 : End Enum
    Public Enum FOCUS_MODE : [Default] = 255 : End Enum
    Public Enum FOCUS_POSITION : [Default] = 255 : End Enum
    Public Enum ILLUMINATION_MODE : [Default] = 255 : End Enum
    Public Enum INVERSE1D_MODE : [Default] = 255 : End Enum
    Public Enum LINEAR_SECURITY_LEVEL : [Default] = 255 : End Enum
    Public Enum PICKLIST_MODE : [Default] = 255 : End Enum
    Public Enum VIEWFINDER_FEEDBACK : [Default] = 255 : End Enum
    Public Enum VIEWFINDER_MODE : [Default] = 255 : End Enum
    Public Enum DBP_MODE : [Default] = 255 : End Enum
    Public Enum RASTER_MODE : [Default] = 255 : End Enum
    Public Enum CodeIdTypes : [Default] = 0 : End Enum
    Public Enum ScanTypes : [Default] = 0 : End Enum

    Public Class Barcode
        Inherits System.ComponentModel.Component

        Public Event OnRead(ByVal sender As Object, ByVal readerData As Symbol.Barcode.ReaderData)
        Public ReadOnly Property DecoderParameters As New DecoderParams
        Public ReadOnly Property ReaderParameters As New ReaderParams
        Public ReadOnly Property ScanParameters As New ScanParams
        Public Property DeviceName As String
        Private Enabled As Boolean
        Private Context As System.Threading.SynchronizationContext
        Private Reader As System.Threading.Thread

        Public Property EnableScanner As Boolean
            Get
                Return Enabled
            End Get
            Set(ByVal value As Boolean)
                Enabled = value
                ' Reads arrive on the thread that switched the scanner on, the UI thread.
                If value AndAlso Reader Is Nothing Then
                    Context = System.Threading.SynchronizationContext.Current
                    Reader = New System.Threading.Thread(AddressOf ReadInput)
                    Reader.IsBackground = True
                    Reader.Start()
                End If
            End Set
        End Property

        Private Sub ReadInput()
            Dim line As String = Console.In.ReadLine()
            ' Once standard input ends, this loop exits and no more reads ever arrive. Reader
            ' stays set, so switching the scanner off and on again never starts a new thread. A
            ' real scanner reads again whenever it is enabled.
            Do Until line Is Nothing
                Dim data As New Symbol.Barcode.ReaderData With {.Text = line, .Result = Symbol.Results.SUCCESS}
                ' Enabled is checked when the posted call runs on the UI thread, not when the line
                ' is read. A line read while the scanner is on but handled after EnableScanner
                ' turns False is dropped. While the scanner is off, this thread still takes lines
                ' from input and throws them away, whereas a disabled real scanner takes no reads
                ' at all.
                Context.Post(Sub(state) If Enabled Then RaiseEvent OnRead(Me, data), Nothing)
                line = Console.In.ReadLine()
            Loop
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Enabled = False
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class DecoderParams
        Public Property CODABAR As DisabledEnabled
        Public ReadOnly Property CODABARParams As New CODABARParams
        Public Property CODE128 As DisabledEnabled
        Public ReadOnly Property CODE128Params As New CODE128Params
        Public Property CODE39 As DisabledEnabled
        Public ReadOnly Property CODE39Params As New CODE39Params
        Public Property CODE93 As DisabledEnabled
        Public ReadOnly Property CODE93Params As New RedundancyParams
        Public Property D2OF5 As DisabledEnabled
        Public ReadOnly Property D2OF5Params As New RedundancyParams
        Public Property EAN13 As DisabledEnabled
        Public Property EAN8 As DisabledEnabled
        Public ReadOnly Property EAN8Params As New EAN8Params
        Public Property I2OF5 As DisabledEnabled
        Public ReadOnly Property I2OF5Params As New I2OF5Params
        Public Property KOREAN_3OF5 As DisabledEnabled
        Public Property MSI As DisabledEnabled
        Public ReadOnly Property MSIParams As New MSIParams
        Public Property UPCA As DisabledEnabled
        Public ReadOnly Property UPCAParams As New UPCParams
        Public Property UPCE0 As DisabledEnabled
        Public ReadOnly Property UPCE0Params As New UPCParams
    End Class

    Public Class RedundancyParams
        Public Property Redundancy As Boolean
    End Class

    Public Class CODABARParams
        Inherits RedundancyParams
        Public Property ClsiEditing As Boolean
        Public Property NotisEditing As Boolean
    End Class

    Public Class CODE128Params
        Inherits RedundancyParams
        Public Property EAN128 As Boolean
        Public Property ISBT128 As Boolean
        Public Property Other128 As Boolean
    End Class

    Public Class CODE39Params
        Inherits RedundancyParams
        Public Property Code32Prefix As Boolean
        Public Property Concatenation As Boolean
        Public Property ConvertToCode32 As Boolean
        Public Property FullAscii As Boolean
        Public Property ReportCheckDigit As Boolean
        Public Property VerifyCheckDigit As Boolean
    End Class

    Public Class EAN8Params
        Public Property ConvertToEAN13 As Boolean
    End Class

    Public Class I2OF5Params
        Inherits RedundancyParams
        Public Property CheckDigitScheme As Symbol.Barcode.I2OF5.CheckDigitSchemes
        Public Property ConvertToEAN13 As Boolean
        Public Property ReportCheckDigit As Boolean
    End Class

    Public Class MSIParams
        Inherits RedundancyParams
        Public Property CheckDigitCount As Symbol.Barcode.MSI.CheckDigitCounts
        Public Property CheckDigitScheme As Symbol.Barcode.MSI.CheckDigitSchemes
        Public Property ReportCheckDigit As Boolean
    End Class

    Public Class UPCParams
        Public Property ConvertToUPCA As Boolean
        Public Property Preamble As Symbol.Barcode.UPC.Preambles
        Public Property ReportCheckDigit As Boolean
    End Class

    Public Class ReaderParams
        Public ReadOnly Property ReaderSpecific As New ReaderSpecificParams
    End Class

    Public Class ReaderSpecificParams
        Public ReadOnly Property ContactSpecific As New ContactParams
        Public ReadOnly Property ImagerSpecific As New ImagerParams
        Public ReadOnly Property LaserSpecific As New LaserParams
    End Class

    Public Class ContactParams
        Public Property InitialScanTime As Integer
        Public Property PulseDelay As Integer
        Public Property QuietZoneRatio As Integer
    End Class

    Public Class AimParams
        Public Property AimDuration As Integer
        Public Property AimMode As AIM_MODE
        Public Property AimType As AIM_TYPE
        Public Property BeamTimer As Integer
        Public Property LinearSecurityLevel As LINEAR_SECURITY_LEVEL
        Public Property PointerTimer As Integer
    End Class

    Public Class ImagerParams
        Inherits AimParams
        Public Property DPMMode As DPM_MODE
        Public Property FocusMode As FOCUS_MODE
        Public Property FocusPosition As FOCUS_POSITION
        Public Property IlluminationMode As ILLUMINATION_MODE
        Public Property ImageCaptureTimeout As Integer
        Public Property ImageCompressionTimeout As Integer
        Public Property Inverse1DMode As INVERSE1D_MODE
        Public Property PicklistMode As DisabledEnabled
        Public Property PicklistModeEx As PICKLIST_MODE
        Public Property PoorQuality1DMode As DisabledEnabled
        Public Property VFFeedback As VIEWFINDER_FEEDBACK
        Public Property VFFeedbackTime As Integer
        Public Property VFMode As VIEWFINDER_MODE
        Public ReadOnly Property VFPosition As New PositionParams
    End Class

    Public Class PositionParams
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
    End Class

    Public Class LaserParams
        Inherits AimParams
        Public Property BidirRedundancy As DisabledEnabled
        Public Property ControlScanLed As DisabledEnabled
        Public Property DBPMode As DBP_MODE
        Public Property KlasseEinsEnable As DisabledEnabled
        Public Property NarrowBeam As DisabledEnabled
        Public Property RasterHeight As Integer
        Public Property RasterMode As RASTER_MODE
        Public Property ScanLedLogicLevel As DisabledEnabled
    End Class

    Public Class ScanParams
        Public Property BeepFrequency As Integer
        Public Property BeepTime As Integer
        Public Property CodeIdType As CodeIdTypes
        Public Property LedTime As Integer
        Public Property ScanType As ScanTypes
        Public Property WaveFile As String
    End Class
End Namespace

Namespace Symbol
    Public Enum Results : SUCCESS : End Enum
End Namespace

Namespace Symbol.Barcode
    Public Class ReaderData
        Public Property Text As String
        Public Property Result As Results
    End Class

    Public Class I2OF5
        Public Enum CheckDigitSchemes : NO : End Enum
    End Class

    Public Class MSI
        Public Enum CheckDigitCounts : ONE : End Enum
        Public Enum CheckDigitSchemes : [Default] = 0 : End Enum
    End Class

    Public Class UPC
        Public Enum Preambles : NONE : SYS_CHAR : End Enum
    End Class
End Namespace
