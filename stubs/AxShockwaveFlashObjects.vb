' Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects), which no registry serves
' and which is not rebuilt here: it draws no movie, only the movie's file name and zoom. What it does for
' real is raise the movie's fscommand calls (ActionGetURL "FSCommand:..." in DoAction tags), once loaded.
Namespace AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits Control

        Public ScaleMode As Integer
        Public AllowNetworking As String = "all"
        Public Menu As Boolean = True
        Public Event FSCommand(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_FSCommandEvent)

        Private _movie As String
        Private zoomPercent As Double = 100
        Private WithEvents loaded As New Timer With {.Interval = 10}

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(ByVal value As String)
                _movie = value
                loaded.Start()
                Invalidate()
            End Set
        End Property

        ''' <summary>0 goes back to 100%; any other factor scales the zoom by factor / 100.</summary>
        Public Sub Zoom(ByVal factor As Integer)
            zoomPercent = If(factor = 0, 100, zoomPercent * factor / 100)
            Invalidate()
        End Sub

        Private Sub loaded_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles loaded.Tick
            loaded.Stop()
            Dim calls As New List(Of _IShockwaveFlashEvents_FSCommandEvent)
            Try
                calls = FSCommandsOf(Movie)
            Catch ex As Exception
                ' A movie that can't be read raises nothing.
            End Try
            For Each c In calls
                RaiseEvent FSCommand(Me, c)
            Next
        End Sub

        Private Shared Function FSCommandsOf(ByVal path As String) As List(Of _IShockwaveFlashEvents_FSCommandEvent)
            Dim found As New List(Of _IShockwaveFlashEvents_FSCommandEvent)
            Using r As New BinaryReader(FlashInfo.Open(path, 0, 0))
                r.ReadBytes(4) ' frame rate and frame count
                Do
                    Dim tagHeader = r.ReadUInt16()
                    Dim code = tagHeader >> 6, length As Integer = tagHeader And 63
                    If length = 63 Then length = r.ReadInt32()
                    If code = 0 Then Exit Do ' End tag
                    Dim body = r.ReadBytes(length)
                    If code <> 12 Then Continue Do ' only DoAction tags
                    Dim i = 0
                    While i < body.Length AndAlso body(i) <> 0
                        Dim action = body(i), size = 0
                        i += 1
                        If action >= &H80 Then
                            size = BitConverter.ToUInt16(body, i)
                            i += 2
                        End If
                        If action = &H83 Then ' ActionGetURL: URL and target, each ending in a zero byte
                            Dim strings = System.Text.Encoding.UTF8.GetString(body, i, size).Split(ChrW(0))
                            If strings(0).StartsWith("FSCommand:", StringComparison.Ordinal) Then
                                found.Add(New _IShockwaveFlashEvents_FSCommandEvent(strings(0).Substring(10), strings(1)))
                            End If
                        End If
                        i += size
                    End While
                Loop
            End Using
            Return found
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Path.GetFileName(Movie) & "  (Zoom " & zoomPercent & "%)", Font, ClientRectangle, ForeColor)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then loaded.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class _IShockwaveFlashEvents_FSCommandEvent
        Public command As String
        Public args As String

        Public Sub New(ByVal command As String, ByVal args As String)
            Me.command = command
            Me.args = args
        End Sub
    End Class

End Namespace
