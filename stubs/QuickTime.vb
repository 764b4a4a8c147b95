' Stand-in for the QuickTime player control (AxQTOControlLib.AxQTControl and QTOLibrary), a player
' that is not rebuilt here. It plays nothing: it opens the movie file that URL names, shows its
' name, and tells through QTEvent when the movie has ended (EndMovie, which a real player calls
' itself at the end of playback).
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace QTOLibrary

    Public Enum QTEventIDsEnum
        qtEventMovieDidEnd = 51
    End Enum

    Public Interface IQTMovie
        Sub [Stop]()
    End Interface

    Public Class QTMovie
        Implements IQTMovie

        Public ReadOnly URL As String
        Public IsPlaying As Boolean = False

        Public Sub New(ByVal url As String)
            If Not File.Exists(url) Then Throw New FileNotFoundException("Movie not found", url)
            Me.URL = url
        End Sub

        Public Sub [Stop]() Implements IQTMovie.Stop
            IsPlaying = False
        End Sub
    End Class

End Namespace

Namespace AxQTOControlLib

    Public Class _IQTControlEvents_QTEventEvent
        Inherits EventArgs

        Public ReadOnly eventID As Integer

        Public Sub New(ByVal eventID As Integer)
            Me.eventID = eventID
        End Sub
    End Class

    Public Delegate Sub _IQTControlEvents_QTEventEventHandler(ByVal sender As Object, ByVal e As _IQTControlEvents_QTEventEvent)

    Public Class AxQTControl
        Inherits Control
        Implements ISupportInitialize

        Private movieUrl As String = ""
        Private playsAutomatically As Boolean = False
        Private currentMovie As QTOLibrary.QTMovie

        Public Event QTEvent As _IQTControlEvents_QTEventEventHandler

        ''' <summary>
        ''' In this stub the value is only stored and never applied, unlike AxHost, whose OcxState
        ''' setter restores the ActiveX control's persisted state.
        ''' </summary>
        Public Property OcxState As AxHost.State

        Public Property URL As String
            Get
                Return movieUrl
            End Get
            Set(ByVal value As String)
                movieUrl = value
                currentMovie = New QTOLibrary.QTMovie(value)
                currentMovie.IsPlaying = playsAutomatically
                Text = Path.GetFileName(value)
                Invalidate()
            End Set
        End Property

        Public Property AutoPlay As Boolean
            Get
                Return playsAutomatically
            End Get
            Set(ByVal value As Boolean)
                playsAutomatically = value
                If value AndAlso currentMovie IsNot Nothing Then currentMovie.IsPlaying = True
            End Set
        End Property

        Public ReadOnly Property Movie As QTOLibrary.IQTMovie
            Get
                Return currentMovie
            End Get
        End Property

        ''' <summary>
        ''' The movie has played to its end.
        ''' </summary>
        Public Sub EndMovie()
            currentMovie.IsPlaying = False
            RaiseEvent QTEvent(Me, New _IQTControlEvents_QTEventEvent(QTOLibrary.QTEventIDsEnum.qtEventMovieDidEnd))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
