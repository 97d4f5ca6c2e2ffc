' Stand-in for the AForge.NET video libraries (AForge.Video, AForge.Video.DirectShow). A camera
' is a device that is not here: the video input category lists one test device, and its
' VideoCaptureDevice raises NewFrame about ten times a second while running, each frame a
' generated 320 x 240 bitmap (a gradient with the frame number and time). A background thread
' keeps the pace; the frames are made and raised on the thread that started the device, because
' Mono's Windows Forms and font drawing are not safe across threads.
Imports System.Threading

Namespace AForge.Video

    Public Class NewFrameEventArgs
        Inherits EventArgs

        Private vFrame As Bitmap

        Public Sub New(ByVal frame As Bitmap)
            vFrame = frame
        End Sub

        Public ReadOnly Property Frame As Bitmap
            Get
                Return vFrame
            End Get
        End Property

    End Class

    Public Delegate Sub NewFrameEventHandler(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)

End Namespace

Namespace AForge.Video.DirectShow

    Public Class FilterCategory
        Public Shared ReadOnly VideoInputDevice As New Guid("860BB310-5D01-11D0-BD3B-00A0C911CE86")
    End Class

    Public Class FilterInfo

        Private vNome As String
        Private vMoniker As String

        Public Sub New(ByVal name As String, ByVal monikerString As String)
            vNome = name
            vMoniker = monikerString
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return vNome
            End Get
        End Property

        Public ReadOnly Property MonikerString As String
            Get
                Return vMoniker
            End Get
        End Property

    End Class

    Public Class FilterInfoCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of FilterInfo)

        ' Moniker of the one test camera.
        Friend Const MonikerTeste As String = "@device:raltaza:camera-de-teste"

        Public Sub New(ByVal category As Guid)
            MyBase.New(New List(Of FilterInfo))
            If category = FilterCategory.VideoInputDevice Then Items.Add(New FilterInfo("Câmera de teste", MonikerTeste))
        End Sub

    End Class

    Public Class VideoCaptureDevice

        Private vMoniker As String
        Private vLinha As Thread
        Private vParar As ManualResetEvent
        Private vContexto As SynchronizationContext
        Private vQuadro As Integer

        Public Event NewFrame As AForge.Video.NewFrameEventHandler

        Public Sub New(ByVal deviceMoniker As String)
            vMoniker = deviceMoniker
        End Sub

        Public ReadOnly Property IsRunning As Boolean
            Get
                Return vLinha IsNot Nothing AndAlso vLinha.IsAlive
            End Get
        End Property

        Public Sub Start()
            If IsRunning Then Return
            If vMoniker <> FilterInfoCollection.MonikerTeste Then Throw New ArgumentException("Dispositivo de vídeo inexistente: " & vMoniker)
            vContexto = If(SynchronizationContext.Current, New SynchronizationContext())
            vParar = New ManualResetEvent(False)
            vLinha = New Thread(AddressOf Captura)
            vLinha.IsBackground = True
            vLinha.Start()
        End Sub

        Public Sub [Stop]()
            If vLinha Is Nothing Then Return
            vParar.Set()
            vLinha.Join()
        End Sub

        Private Sub Captura()
            Dim vParar As ManualResetEvent = Me.vParar
            Do
                vContexto.Post(AddressOf Quadro, vParar)
            Loop Until vParar.WaitOne(100)
        End Sub

        Private Sub Quadro(ByVal vEstado As Object)
            ' A frame posted before Stop is dropped.
            If DirectCast(vEstado, ManualResetEvent).WaitOne(0) Then Return
            vQuadro += 1
            Dim vImagem As New Bitmap(320, 240)
            Using g As Graphics = Graphics.FromImage(vImagem), vFonte As New Font("Arial", 14, FontStyle.Bold)
                Using vFundo As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, 320, 240), Color.FromArgb(40, 80, 160), Color.FromArgb(200, 230, 255), CSng(vQuadro * 6 Mod 360))
                    g.FillRectangle(vFundo, 0, 0, 320, 240)
                End Using
                g.DrawString("Câmera de teste", vFonte, Brushes.White, 10, 10)
                g.DrawString("Quadro " & vQuadro & "  " & DateTime.Now.ToString("HH:mm:ss"), vFonte, Brushes.White, 10, 200)
            End Using
            ' As with AForge, the frame is released once the handlers return, so they keep clones.
            RaiseEvent NewFrame(Me, New AForge.Video.NewFrameEventArgs(vImagem))
            vImagem.Dispose()
        End Sub

    End Class

End Namespace
