' Stand-in for the audio-capture ActiveX control, a recording device that cannot be had here.
' It offers one device and one input pin. Stop writes the file that AudioFileName names: silence
' for the time recorded, as 16-bit mono PCM (RIFF/WAVE) whatever the extension, for there is no encoder.

Namespace AUDIOCAPTURELib

    Public Enum AudioEnum
        enMP3
        enWMA
        enWaveTrans
    End Enum

End Namespace

Namespace AxAUDIOCAPTURELib

    Public Class AxAudioCapture
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const Sample_Rate As Integer = 8000
        Private Record_Start As Date?

        Public Property OcxState As AxHost.State
        Public Property AudioDevice As Integer
        Public Property AudioInputPin As Integer
        Public Property OutputType As AUDIOCAPTURELib.AudioEnum
        Public Property AudioFileName As String
        Public Property RecordLevel As Double
        Public Property ShowWaveForm As Boolean
        Public ReadOnly Property AudioDevices As New DeviceList("Microphone")
        Public ReadOnly Property AudioInputPins As New DeviceList("Microphone input")

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub SetWaveWndCaption(ByVal Caption As String)
            Text = Caption
        End Sub

        Public Sub SetWaveWndOwner(ByVal Owner As IntPtr)
        End Sub

        Public Sub SetWaveWndPopUp(ByVal PopUp As Boolean)
        End Sub

        Public Sub SetWaveWndStyle(ByVal Style As AUDIOCAPTURELib.AudioEnum)
        End Sub

        ' The waveform window is this control: it moves to the position and size given.
        Public Sub SetWaveWndPos(ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer)
            SetBounds(Left, Top, Width, Height)
        End Sub

        Public Sub Start()
            Record_Start = Date.Now
            Invalidate()
        End Sub

        Public Sub [Stop]()
            If Record_Start Is Nothing Then Return
            Dim Data_Bytes As Integer = CInt((Date.Now - Record_Start.Value).TotalSeconds * Sample_Rate) * 2
            Record_Start = Nothing
            Using Writer As New BinaryWriter(File.Create(AudioFileName))
                Writer.Write("RIFF".ToCharArray())
                Writer.Write(36 + Data_Bytes)
                Writer.Write("WAVEfmt ".ToCharArray())
                Writer.Write(16)
                Writer.Write(CShort(1))
                Writer.Write(CShort(1))
                Writer.Write(Sample_Rate)
                Writer.Write(Sample_Rate * 2)
                Writer.Write(CShort(2))
                Writer.Write(CShort(16))
                Writer.Write("data".ToCharArray())
                Writer.Write(Data_Bytes)
                Writer.Write(New Byte(Data_Bytes - 1) {})
            End Using
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not ShowWaveForm Then Return
            e.Graphics.Clear(Color.Black)
            e.Graphics.DrawLine(If(Record_Start Is Nothing, Pens.DarkGreen, Pens.Lime), 0, Height \ 2, Width, Height \ 2)
            e.Graphics.DrawString(Text, Font, Brushes.White, 2, 2)
        End Sub

    End Class

    Public Class DeviceList
        Private ReadOnly Device_Name As String

        Public Sub New(ByVal Name As String)
            Device_Name = Name
        End Sub

        Public ReadOnly Property Count As Integer = 1

        Public Function FindDeviceName(ByVal Index As Integer) As String
            Return Device_Name
        End Function

        Public Function FindInputPinName(ByVal Index As Integer) As String
            Return Device_Name
        End Function
    End Class

End Namespace
