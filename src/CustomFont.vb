Imports System.Runtime.InteropServices
Imports System.Drawing.Text

''' <summary>
''' Loads the embedded lcars font once and returns a new Font on every call; the caller owns
''' each returned Font.
''' </summary>
Module CustomFont

    Private _pfc As PrivateFontCollection = Nothing

    Public ReadOnly Property GetInstance(ByVal Size As Single, ByVal style As FontStyle) As Font

        Get
            If _pfc Is Nothing Then
                LoadFont()
            End If

            ' If loading failed, the error was swallowed and the collection is empty, so this
            ' index throws.
            ' libgdiplus cannot measure a private family (shared/MONO.md 3), so Mono gets it by name.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Return New Font(_pfc.Families(0).Name, Size, style)
            Return New Font(_pfc.Families(0), Size, style)
        End Get
    End Property

    Private Sub LoadFont()
        Try
            _pfc = New PrivateFontCollection

            Dim FntMem As IntPtr = Marshal.AllocCoTaskMem(My.Resources.lcars.Length)
            Marshal.Copy(My.Resources.lcars, 0, FntMem, My.Resources.lcars.Length)
            _pfc.AddMemoryFont(FntMem, My.Resources.lcars.Length)
            Marshal.FreeCoTaskMem(FntMem)


        Catch ex As Exception
        End Try

    End Sub

End Module
