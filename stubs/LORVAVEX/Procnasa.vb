' Stand-in for the host ERP: the PROCNASA helper library (text helpers, background tasks, loading
' overlay, SQL connection strings, global configuration and signed-in user, JSON and XML helpers).
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization
Imports LORVAVEX.StandIn

Namespace LORVAVEX.PROCNASA

    Public NotInheritable Class Funciones
        ''' <summary>Same output as EVRERA.Funciones.RemoveSpecialCharacters.</summary>
        Public Shared Function RemoveSpecialCharacters(s As String) As String
            Return EVRERA.Funciones.RemoveSpecialCharacters(s)
        End Function
    End Class

End Namespace

Namespace LORVAVEX.PROCNASA.BackgroundTask

    Public Class CLS_BackgroundResponseInfo
        Public Property StepCustom As String = ""
        Public Property Obj As Object
        Public Property StrValue As String = ""
    End Class

    Public Class CLS_BackgroundResponse
        Inherits EventArgs

        Public Sub New(info As CLS_BackgroundResponseInfo)
            Response = info
        End Sub

        Public ReadOnly Property Response As CLS_BackgroundResponseInfo
    End Class

    ''' <summary>
    ''' Runs a worker thread and raises its callbacks on the UI thread. After Abort the worker's next
    ''' "PROGRESS" report throws OperationCanceledException on the worker, which ends its work.
    ''' </summary>
    Public Class CLS_BackgroundCallBack
        Private ReadOnly _ui As New UiMarshal()
        Private _thread As Thread
        Private _aborted As Boolean

        Public Event GralCallBack(sender As Object, e As CLS_BackgroundResponse)

        Public Sub RunMethod(worker As Thread)
            _ui.Capture()
            _aborted = False
            _thread = worker
            worker.IsBackground = True
            worker.Start()
        End Sub

        Public Sub Abort()
            If _thread IsNot Nothing AndAlso _thread.IsAlive Then _aborted = True
        End Sub

        Public Sub FireEvent(info As CLS_BackgroundResponseInfo)
            If _aborted AndAlso info IsNot Nothing AndAlso info.StepCustom = "PROGRESS" AndAlso Thread.CurrentThread Is _thread Then
                Throw New OperationCanceledException("Proceso cancelado por el usuario.")
            End If
            _ui.Run(Sub() RaiseEvent GralCallBack(Me, New CLS_BackgroundResponse(info)))
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.PROCNASA.Controls

    ''' <summary>Overlay centred on its owner with a caption, a description and a progress bar.</summary>
    Public Class CTRL_LoadingSplash
        Public Enum eLoadingType
            Windows
        End Enum

        Private ReadOnly _overlay As LoadingOverlay

        Public Sub New(owner As Control, type As eLoadingType, align As DevExpress.Utils.HorzAlignment)
            _overlay = New LoadingOverlay(owner)
        End Sub

        Public Sub Show()
            _overlay.Show("Por favor espere...", "")
        End Sub

        Public Sub Hide()
            _overlay.Hide()
        End Sub

        Public Sub SetDescription(text As String)
            _overlay.SetDescription(text)
        End Sub

        Public Sub SetProgressValue(percent As Integer)
            _overlay.SetProgressValue(percent)
        End Sub
    End Class

End Namespace

Namespace LORVAVEX.PROCNASA.DataAccess

    Public NotInheritable Class SqlHelper
        Public Shared Function BuildSQLConnectionString(server As String, user As String, password As String, database As String) As String
            Return EVRERA.DataAccess.SqlHelper.BuildSQLConnectionString(server, user, password, database)
        End Function
    End Class

End Namespace

Namespace LORVAVEX.PROCNASA.[GLOBAL]

    Public NotInheritable Class CONFIG
        ''' <summary>Id of the running project (the same as EVRERA's).</summary>
        Public Shared Property ProjectCode As Integer
            Get
                Return EVRERA.GLOBAL.CONFIG.ProjectCode
            End Get
            Set(value As Integer)
                EVRERA.GLOBAL.CONFIG.ProjectCode = value
            End Set
        End Property
    End Class

    Public Module MOD_Globales
        ''' <summary>The signed-in user: the login and password of the command line ("login password KEY …").</summary>
        Public gUsuario As OBJECTS.CLS_UsuarioInfo = OBJECTS.CLS_UsuarioInfo.FromCommandLine()
    End Module

End Namespace

Namespace LORVAVEX.PROCNASA.OBJECTS

    Public Class CLS_UsuarioInfo
        Public Property Login As String = ""
        Public Property Password As String = ""

        Friend Shared Function FromCommandLine() As CLS_UsuarioInfo
            Dim args = Environment.GetCommandLineArgs()
            If args.Length >= 4 Then Return New CLS_UsuarioInfo With {.Login = args(1), .Password = args(2)}
            Return New CLS_UsuarioInfo With {.Login = Environment.UserName}
        End Function
    End Class

End Namespace

Namespace LORVAVEX.PROCNASA.BusinessLayer

    Public NotInheritable Class CLS_Json
        Public Shared Function SerializeObject(obj As Object) As String
            Return Newtonsoft.Json.JsonConvert.SerializeObject(obj)
        End Function

        Public Shared Function DeserializeObject(json As String, t As Type) As Object
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(json, t)
        End Function
    End Class

    Public NotInheritable Class CLS_Xml
        ''' <summary>XmlSerializer text of obj, declared UTF-8.</summary>
        Public Shared Function SerializeObjectIntoXml(obj As Object) As String
            Using ms As New MemoryStream()
                Using w = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True})
                    Call New XmlSerializer(obj.GetType()).Serialize(w, obj)
                End Using
                Return Encoding.UTF8.GetString(ms.ToArray())
            End Using
        End Function

        Public Shared Function DeserializeXmlIntoObject(xml As String, t As Type) As Object
            Using r As New StringReader(xml)
                Return New XmlSerializer(t).Deserialize(r)
            End Using
        End Function
    End Class

End Namespace
