' Stand-in for the ActiveMovie ActiveX control (AxAMovie / AMovie interop): there is no COM and no
' media device here. Only what Form1 uses. Setting FileName to a file whose first bytes mark a media
' container it knows starts it (StateChange, amvRunning); any other file raises Error. It plays nothing.
Imports System.ComponentModel

Namespace Global.AMovie
    Public Enum StateConstants
        amvNotLoaded = -1
        amvStopped = 0
        amvPaused = 1
        amvRunning = 2
    End Enum
End Namespace

Namespace Global.AxAMovie
    Public Class DActiveMovieEvents2_ErrorEvent
    End Class

    Public Class DActiveMovieEvents2_StateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class AxActiveMovie
        Inherits Control
        Implements ISupportInitialize

        Private mFileName As String = ""
        Private mState As AMovie.StateConstants = AMovie.StateConstants.amvStopped

        Public Event [Error](ByVal sender As Object, ByVal e As DActiveMovieEvents2_ErrorEvent)
        Public Event StateChange(ByVal sender As Object, ByVal e As DActiveMovieEvents2_StateChangeEvent)

        Public Property ContainingControl As ContainerControl
        Public Property OcxState As AxHost.State

        Public ReadOnly Property CurrentState() As AMovie.StateConstants
            Get
                Return mState
            End Get
        End Property

        Public Property FileName() As String
            Get
                Return mFileName
            End Get
            Set(ByVal value As String)
                mFileName = value
                mState = AMovie.StateConstants.amvStopped
                If value = "" Then Exit Property
                If IsMediaFile(value) Then
                    mState = AMovie.StateConstants.amvRunning
                    RaiseEvent StateChange(Me, New DActiveMovieEvents2_StateChangeEvent(mState))
                Else
                    RaiseEvent [Error](Me, New DActiveMovieEvents2_ErrorEvent)
                End If
            End Set
        End Property

        Public Sub [Stop]()
            mState = AMovie.StateConstants.amvStopped
        End Sub

        ' RIFF WAVE/AVI, MP3 (ID3 tag or MPEG frame sync), MIDI, Ogg and MP4 (ftyp box).
        Private Shared Function IsMediaFile(ByVal path As String) As Boolean
            Dim head(11) As Byte
            Try
                Using stream As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read)
                    If stream.Read(head, 0, 12) < 12 Then Return False
                End Using
            Catch
                Return False
            End Try
            Dim signature As String = System.Text.Encoding.ASCII.GetString(head)
            If signature.StartsWith("RIFF") Then Return signature.Substring(8, 4) = "WAVE" Or signature.Substring(8, 4) = "AVI "
            If head(0) = &HFF And (head(1) And &HE0) = &HE0 Then Return True
            Return signature.StartsWith("ID3") Or signature.StartsWith("MThd") Or signature.StartsWith("OggS") Or signature.Substring(4, 4) = "ftyp"
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
