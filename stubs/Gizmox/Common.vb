' Stand-in for Visual WebGUI's common library (Gizmox.WebGUI.Common.Resources and .Interfaces): resource handles that turn into images, uploaded files, the request context.
Imports System.Drawing
Imports System.IO
Imports System.Web

Namespace Global.Gizmox.WebGUI.Common.Resources

    ''' <summary>A picture the screen shows, fetched from where the handle points; it converts to an Image.</summary>
    Public MustInherit Class ResourceHandle
        Private _image As Image

        ''' <summary>The picture's bytes, or Nothing when there is none.</summary>
        Protected MustOverride Function GetBytes() As Byte()

        ''' <summary>The picture (fetched once); a blank 16x16 one where the bytes are missing.</summary>
        Public Function ToImage() As Image
            If _image Is Nothing Then
                Dim bytes = GetBytes()
                _image = If(bytes Is Nothing OrElse bytes.Length = 0, New Bitmap(16, 16), Image.FromStream(New MemoryStream(bytes)))
            End If
            Return _image
        End Function

        Public Shared Widening Operator CType(handle As ResourceHandle) As Image
            Return If(handle Is Nothing, Nothing, handle.ToImage())
        End Operator
    End Class

    ''' <summary>A picture embedded in an assembly, found by its resource name (or the end of it).</summary>
    Public Class AssemblyResourceHandle
        Inherits ResourceHandle
        Public ReadOnly Property Assembly As Reflection.Assembly
        Public ReadOnly Property Name As String

        Public Sub New(type As Type, name As String)
            Me.Assembly = type.Assembly : Me.Name = name
        End Sub

        Protected Overrides Function GetBytes() As Byte()
            Dim found = Assembly.GetManifestResourceNames().FirstOrDefault(Function(n) n = Name OrElse n.EndsWith("." & Name, StringComparison.OrdinalIgnoreCase))
            If found Is Nothing Then Return Nothing
            Using s = Assembly.GetManifestResourceStream(found), m As New MemoryStream()
                s.CopyTo(m)
                Return m.ToArray()
            End Using
        End Function
    End Class

    ''' <summary>An icon file of the application's Resources\Icons folder.</summary>
    Public Class IconResourceHandle
        Inherits ResourceHandle
        Public ReadOnly Property File As String

        Public Sub New(file As String)
            Me.File = file
        End Sub

        Protected Overrides Function GetBytes() As Byte()
            Dim path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources", "Icons", If(File, ""))
            Return If(IO.File.Exists(path), IO.File.ReadAllBytes(path), Nothing)
        End Function
    End Class

    ''' <summary>A picture stored in a database: the first column of the first row the subclass's reader returns.</summary>
    Public MustInherit Class DatabaseResourceHandle
        Inherits ResourceHandle
        Private ReadOnly _qualifier As String

        Protected Sub New()
        End Sub

        Protected Sub New(qualifier As String)
            _qualifier = qualifier
        End Sub

        Protected MustOverride Function GetConnection() As IDbConnection
        Protected MustOverride Function GetDataReader(connection As IDbConnection, qualifier As String) As IDataReader

        Protected Overridable ReadOnly Property UseAuthentication As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function GetBytes() As Byte()
            Using connection = GetConnection()
                If connection IsNot Nothing AndAlso connection.State = ConnectionState.Closed Then connection.Open()
                Using reader = GetDataReader(connection, _qualifier)
                    If reader Is Nothing OrElse Not reader.Read() OrElse reader.IsDBNull(0) Then Return Nothing
                    Return CType(reader.GetValue(0), Byte())
                End Using
            End Using
        End Function
    End Class

    ''' <summary>A file the user uploaded: here a local file the user chose.</summary>
    Public Class HttpPostedFileHandle
        ''' <summary>The name the file had on the user's side.</summary>
        Public ReadOnly Property PostedFileName As String
        ''' <summary>Where the file's content is kept.</summary>
        Public ReadOnly Property FileName As String

        Public Sub New(path As String)
            PostedFileName = path : FileName = path
        End Sub

        Public ReadOnly Property ContentLength As Integer
            Get
                Return CInt(New FileInfo(FileName).Length)
            End Get
        End Property

        Public Sub SaveAs(path As String)
            File.Copy(FileName, path, True)
        End Sub
    End Class

End Namespace

Namespace Global.Gizmox.WebGUI.Common.Interfaces

    Public Enum RequestType
        Unknown = 0
    End Enum

    ''' <summary>The request the screen runs in: the web context, and moving the user to another main form.</summary>
    Public Interface IContext
        ReadOnly Property HttpContext As HttpContext
        ReadOnly Property Session As ISessionHandle
        Sub Transfer(form As System.Windows.Forms.Form)
        Sub Redirect(url As String)
    End Interface

    ''' <summary>The user's session.</summary>
    Public Interface ISessionHandle
        Property IsLoggedOn As Boolean
        ReadOnly Property SessionID As String
    End Interface

End Namespace
