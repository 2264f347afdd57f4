Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Client proxy for a remote SOAP web service with twelve operations, which send strings, integers,
''' a DataSet or byte arrays and return strings, a Boolean, a DataSet or bytes, all through the
''' SoapHttpClientProtocol base class. Each operation has three parts: a blocking method that calls
''' Invoke, a pair of Async overloads that start InvokeAsync with a cached callback, and a private
''' handler that turns the finished call into a typed Completed event. The endpoint comes from
''' application settings at construction. A private flag links the shadowed Url and
''' UseDefaultCredentials properties so that default credentials are switched on only for a
''' localhost endpoint and are not carried to a remote one unless the caller chose them. Most
''' operations pass a query text plus ConNo and psd strings to the server unchanged.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4016"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="lswebsSoap", [Namespace]:="http://www.seldalia.com/")>  _
Public Class lswebs
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Holds the completion delegate for ConPsdStr. It is created on the first async call and
    ''' reused afterwards, so every later call hands InvokeAsync the same delegate instead of
    ''' allocating a new one. The other OperationCompleted fields below follow the same pattern for
    ''' their operations.
    ''' </summary>
    Private ConPsdStrOperationCompleted As System.Threading.SendOrPostCallback
    
    Private MACStrOperationCompleted As System.Threading.SendOrPostCallback
    
    Private FilePassStrOperationCompleted As System.Threading.SendOrPostCallback
    
    Private File_DB2FileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private File_File2DBOperationCompleted As System.Threading.SendOrPostCallback
    
    Private File_DelOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataSet_GetOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DataSet_UpdateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SQL_Select_One_ValueOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SQL_Select_ByteOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SQL_UpdateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SQL_Update_ByteOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the credential choice counts as deliberate, either set by a caller through
    ''' UseDefaultCredentials or by the constructor for a non-local endpoint. While it is false, the
    ''' Url setter may turn default credentials back off when the endpoint moves away from
    ''' localhost.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Loads the endpoint from settings and decides on default credentials. The steps must run in
    ''' this order because the credential logic reads the Url that was just assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter below, not straight to the base property, so the
        ' setter's credential check runs against whatever the base Url held before this first
        ' assignment.
        Me.Url = Global.easycfgs.ws.My.MySettings.Default.easycfgs_WebReference1_lswebs
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Going through the shadowed property sets the flag to True as a side effect. The next
            ' line therefore has to follow it, resetting the flag so that a later move to a remote
            ' Url can still undo this automatic choice.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' A non-local endpoint leaves UseDefaultCredentials at its base value and freezes that
            ' choice, so later Url changes never touch credentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Hides the base Url so that changing the endpoint can also adjust credentials. Because this
    ''' is Shadows and not Overrides, code holding the object as SoapHttpClientProtocol or
    ''' WebClientProtocol sets the base Url directly and skips this logic.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions are needed. The current endpoint is localhost on a port of 1024
            ' or higher, nobody chose credentials explicitly, and the new value is not such a
            ' localhost endpoint. For example, moving from localhost on port 8080 to a remote host
            ' turns default credentials off. Moving between two localhost ports keeps them on.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly so that the explicit flag stays False. Going
                ' through Me.UseDefaultCredentials would mark this automatic change as a caller's
                ' choice.
                MyBase.UseDefaultCredentials = false
            End If
            ' Assigned after the check because the check compares the old base Url with the
            ' incoming value.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to record that the caller made an explicit choice. As with
    ''' Url, setting it through a base-typed reference does not update the flag.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Any assignment, even one that repeats the current value, stops the Url setter from
            ' changing credentials later.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised through OnConPsdStrOperationCompleted when an async ConPsdStr call finishes, fails or
    ''' is cancelled. The events below work the same way for their operations.
    ''' </summary>
    Public Event ConPsdStrCompleted As ConPsdStrCompletedEventHandler
    
    Public Event MACStrCompleted As MACStrCompletedEventHandler
    
    Public Event FilePassStrCompleted As FilePassStrCompletedEventHandler
    
    Public Event File_DB2FileCompleted As File_DB2FileCompletedEventHandler
    
    Public Event File_File2DBCompleted As File_File2DBCompletedEventHandler
    
    Public Event File_DelCompleted As File_DelCompletedEventHandler
    
    Public Event DataSet_GetCompleted As DataSet_GetCompletedEventHandler
    
    Public Event DataSet_UpdateCompleted As DataSet_UpdateCompletedEventHandler
    
    Public Event SQL_Select_One_ValueCompleted As SQL_Select_One_ValueCompletedEventHandler
    
    Public Event SQL_Select_ByteCompleted As SQL_Select_ByteCompletedEventHandler
    
    Public Event SQL_UpdateCompleted As SQL_UpdateCompletedEventHandler
    
    Public Event SQL_Update_ByteCompleted As SQL_Update_ByteCompletedEventHandler
    
    ''' <summary>
    ''' Document/literal wrapped binding: the parameters are serialized as child elements of one
    ''' request element in the service namespace, and this attribute's SOAPAction identifies the
    ''' operation on the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/ConPsdStr", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ConPsdStr(ByVal mycon As String) As String
        ' Invoke finds this method's SOAP metadata by the name given here, serializes the argument
        ' array in the order of the declared parameters, and blocks until the response arrives. A
        ' SOAP fault or transport error is raised as an exception instead of returning.
        Dim results() As Object = Me.Invoke("ConPsdStr", New Object() {mycon})
        ' The returned array holds the response's return value at index 0. Under the wrapped style
        ' there are no out or ByRef parameters here, so nothing else needs reading.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Shorthand overload with no user state. Several pending calls started this way cannot be told
    ''' apart in the Completed event or cancelled one by one with CancelAsync.
    ''' </summary>
    Public Overloads Sub ConPsdStrAsync(ByVal mycon As String)
        Me.ConPsdStrAsync(mycon, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call in the background and returns at once. The result arrives only through
    ''' ConPsdStrCompleted, and userState is handed back in the event arguments and is the key
    ''' CancelAsync uses.
    ''' </summary>
    Public Overloads Sub ConPsdStrAsync(ByVal mycon As String, ByVal userState As Object)
        ' Lazy creation of the delegate. The check is not locked, but two racing threads would
        ' only build equal delegates to the same handler.
        If (Me.ConPsdStrOperationCompleted Is Nothing) Then
            Me.ConPsdStrOperationCompleted = AddressOf Me.OnConPsdStrOperationCompleted
        End If
        ' InvokeAsync posts the completion callback through the synchronization context captured
        ' when the call starts, so in a UI application the handler runs on the thread that made
        ' the call.
        Me.InvokeAsync("ConPsdStr", New Object() {mycon}, Me.ConPsdStrOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base class's completion object and converts it into the event for this
    ''' operation.
    ''' </summary>
    Private Sub OnConPsdStrOperationCompleted(ByVal arg As Object)
        ' Reads VB's implicit backing delegate of the ConPsdStrCompleted event. With no
        ' subscribers nothing is built or raised, and the outcome of the call, including any
        ' error, is dropped.
        If (Not (Me.ConPsdStrCompletedEvent) Is Nothing) Then
            ' InvokeAsync always delivers an InvokeCompletedEventArgs here, so this cast does not
            ' fail in normal use.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes Results, Error, Cancelled and UserState through unchanged. On error or
            ' cancellation, Results does not hold a usable return value, so handlers should check
            ' Error and Cancelled first.
            RaiseEvent ConPsdStrCompleted(Me, New ConPsdStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/MACStr", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function MACStr() As String
        ' New Object(-1) {} is a zero-length array: this operation sends an empty request element,
        ' and Invoke still returns a one-element result array.
        Dim results() As Object = Me.Invoke("MACStr", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub MACStrAsync()
        Me.MACStrAsync(Nothing)
    End Sub
    
    Public Overloads Sub MACStrAsync(ByVal userState As Object)
        If (Me.MACStrOperationCompleted Is Nothing) Then
            Me.MACStrOperationCompleted = AddressOf Me.OnMACStrOperationCompleted
        End If
        ' Passes the same empty argument array as the blocking call, because the async path
        ' serializes through the same metadata looked up by name.
        Me.InvokeAsync("MACStr", New Object(-1) {}, Me.MACStrOperationCompleted, userState)
    End Sub
    
    Private Sub OnMACStrOperationCompleted(ByVal arg As Object)
        If (Not (Me.MACStrCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent MACStrCompleted(Me, New MACStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/FilePassStr", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function FilePassStr() As String
        Dim results() As Object = Me.Invoke("FilePassStr", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub FilePassStrAsync()
        Me.FilePassStrAsync(Nothing)
    End Sub
    
    Public Overloads Sub FilePassStrAsync(ByVal userState As Object)
        If (Me.FilePassStrOperationCompleted Is Nothing) Then
            Me.FilePassStrOperationCompleted = AddressOf Me.OnFilePassStrOperationCompleted
        End If
        Me.InvokeAsync("FilePassStr", New Object(-1) {}, Me.FilePassStrOperationCompleted, userState)
    End Sub
    
    Private Sub OnFilePassStrOperationCompleted(ByVal arg As Object)
        If (Not (Me.FilePassStrCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FilePassStrCompleted(Me, New FilePassStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/File_DB2File", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function File_DB2File(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As String
        ' The three strings go out as SqlStr, ConNo and psd in that order. Reordering the array
        ' would send values under the wrong element names.
        Dim results() As Object = Me.Invoke("File_DB2File", New Object() {SqlStr, ConNo, psd})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub File_DB2FileAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.File_DB2FileAsync(SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub File_DB2FileAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.File_DB2FileOperationCompleted Is Nothing) Then
            Me.File_DB2FileOperationCompleted = AddressOf Me.OnFile_DB2FileOperationCompleted
        End If
        ' The operation name string must match the blocking method's name exactly, because
        ' InvokeAsync finds the serialization attributes on that method and not on this Async
        ' overload.
        Me.InvokeAsync("File_DB2File", New Object() {SqlStr, ConNo, psd}, Me.File_DB2FileOperationCompleted, userState)
    End Sub
    
    Private Sub OnFile_DB2FileOperationCompleted(ByVal arg As Object)
        If (Not (Me.File_DB2FileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent File_DB2FileCompleted(Me, New File_DB2FileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/File_File2DB", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function File_File2DB(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As String
        ' Same argument shape as File_DB2File, and the reply is a single string at index 0.
        Dim results() As Object = Me.Invoke("File_File2DB", New Object() {SqlStr, ConNo, psd})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub File_File2DBAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.File_File2DBAsync(SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub File_File2DBAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.File_File2DBOperationCompleted Is Nothing) Then
            Me.File_File2DBOperationCompleted = AddressOf Me.OnFile_File2DBOperationCompleted
        End If
        Me.InvokeAsync("File_File2DB", New Object() {SqlStr, ConNo, psd}, Me.File_File2DBOperationCompleted, userState)
    End Sub
    
    Private Sub OnFile_File2DBOperationCompleted(ByVal arg As Object)
        If (Not (Me.File_File2DBCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent File_File2DBCompleted(Me, New File_File2DBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/File_Del", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function File_Del() As String
        ' Takes no input, so the outcome depends only on server state. The returned string is the
        ' server's reply as sent.
        Dim results() As Object = Me.Invoke("File_Del", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub File_DelAsync()
        Me.File_DelAsync(Nothing)
    End Sub
    
    Public Overloads Sub File_DelAsync(ByVal userState As Object)
        If (Me.File_DelOperationCompleted Is Nothing) Then
            Me.File_DelOperationCompleted = AddressOf Me.OnFile_DelOperationCompleted
        End If
        Me.InvokeAsync("File_Del", New Object(-1) {}, Me.File_DelOperationCompleted, userState)
    End Sub
    
    Private Sub OnFile_DelOperationCompleted(ByVal arg As Object)
        If (Not (Me.File_DelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent File_DelCompleted(Me, New File_DelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/DataSet_Get", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataSet_Get(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As System.Data.DataSet
        ' The DataSet is rebuilt on the client from the XML in the response, which carries its
        ' schema along with its data.
        Dim results() As Object = Me.Invoke("DataSet_Get", New Object() {SqlStr, ConNo, psd})
        ' A direct cast, so a null return value stays Nothing and callers must check for it before
        ' reading tables.
        Return CType(results(0),System.Data.DataSet)
    End Function
    
    Public Overloads Sub DataSet_GetAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.DataSet_GetAsync(SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub DataSet_GetAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.DataSet_GetOperationCompleted Is Nothing) Then
            Me.DataSet_GetOperationCompleted = AddressOf Me.OnDataSet_GetOperationCompleted
        End If
        Me.InvokeAsync("DataSet_Get", New Object() {SqlStr, ConNo, psd}, Me.DataSet_GetOperationCompleted, userState)
    End Sub
    
    Private Sub OnDataSet_GetOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataSet_GetCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataSet_GetCompleted(Me, New DataSet_GetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/DataSet_Update", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DataSet_Update(ByVal MyDataSet As System.Data.DataSet, ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As String
        ' MyDataSet is serialized into the request as XML, including row states and original
        ' values, which is what lets the server see which rows were added, changed or deleted.
        ' Calling AcceptChanges on it beforehand would clear that information.
        Dim results() As Object = Me.Invoke("DataSet_Update", New Object() {MyDataSet, SqlStr, ConNo, psd})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub DataSet_UpdateAsync(ByVal MyDataSet As System.Data.DataSet, ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.DataSet_UpdateAsync(MyDataSet, SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub DataSet_UpdateAsync(ByVal MyDataSet As System.Data.DataSet, ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.DataSet_UpdateOperationCompleted Is Nothing) Then
            Me.DataSet_UpdateOperationCompleted = AddressOf Me.OnDataSet_UpdateOperationCompleted
        End If
        Me.InvokeAsync("DataSet_Update", New Object() {MyDataSet, SqlStr, ConNo, psd}, Me.DataSet_UpdateOperationCompleted, userState)
    End Sub
    
    Private Sub OnDataSet_UpdateOperationCompleted(ByVal arg As Object)
        If (Not (Me.DataSet_UpdateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DataSet_UpdateCompleted(Me, New DataSet_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/SQL_Select_One_Value", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SQL_Select_One_Value(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As String
        ' Returns the single value as a string. Any typed value from the server arrives in text
        ' form and must be parsed by the caller.
        Dim results() As Object = Me.Invoke("SQL_Select_One_Value", New Object() {SqlStr, ConNo, psd})
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub SQL_Select_One_ValueAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.SQL_Select_One_ValueAsync(SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub SQL_Select_One_ValueAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.SQL_Select_One_ValueOperationCompleted Is Nothing) Then
            Me.SQL_Select_One_ValueOperationCompleted = AddressOf Me.OnSQL_Select_One_ValueOperationCompleted
        End If
        Me.InvokeAsync("SQL_Select_One_Value", New Object() {SqlStr, ConNo, psd}, Me.SQL_Select_One_ValueOperationCompleted, userState)
    End Sub
    
    Private Sub OnSQL_Select_One_ValueOperationCompleted(ByVal arg As Object)
        If (Not (Me.SQL_Select_One_ValueCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SQL_Select_One_ValueCompleted(Me, New SQL_Select_One_ValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/SQL_Select_Byte", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SQL_Select_Byte(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
        ' The byte array travels as base64 text in the response, as the base64Binary attribute on
        ' the return type declares, and is decoded back into bytes here.
        Dim results() As Object = Me.Invoke("SQL_Select_Byte", New Object() {SqlStr, ConNo, psd})
        ' A null response comes back as Nothing, not as an empty array, so callers should test for
        ' both.
        Return CType(results(0),Byte())
    End Function
    
    Public Overloads Sub SQL_Select_ByteAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String)
        Me.SQL_Select_ByteAsync(SqlStr, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub SQL_Select_ByteAsync(ByVal SqlStr As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.SQL_Select_ByteOperationCompleted Is Nothing) Then
            Me.SQL_Select_ByteOperationCompleted = AddressOf Me.OnSQL_Select_ByteOperationCompleted
        End If
        ' The async path decodes base64 the same way because it uses the blocking method's return
        ' attribute.
        Me.InvokeAsync("SQL_Select_Byte", New Object() {SqlStr, ConNo, psd}, Me.SQL_Select_ByteOperationCompleted, userState)
    End Sub
    
    Private Sub OnSQL_Select_ByteOperationCompleted(ByVal arg As Object)
        If (Not (Me.SQL_Select_ByteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SQL_Select_ByteCompleted(Me, New SQL_Select_ByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/SQL_Update", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SQL_Update(ByVal mysql As String, ByVal ConNo As String, ByVal psd As String) As Boolean
        Dim results() As Object = Me.Invoke("SQL_Update", New Object() {mysql, ConNo, psd})
        ' CType unboxes the Boolean that the serializer placed at index 0. A failure on the server
        ' arrives as an exception, not as False.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub SQL_UpdateAsync(ByVal mysql As String, ByVal ConNo As String, ByVal psd As String)
        Me.SQL_UpdateAsync(mysql, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub SQL_UpdateAsync(ByVal mysql As String, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.SQL_UpdateOperationCompleted Is Nothing) Then
            Me.SQL_UpdateOperationCompleted = AddressOf Me.OnSQL_UpdateOperationCompleted
        End If
        Me.InvokeAsync("SQL_Update", New Object() {mysql, ConNo, psd}, Me.SQL_UpdateOperationCompleted, userState)
    End Sub
    
    Private Sub OnSQL_UpdateOperationCompleted(ByVal arg As Object)
        If (Not (Me.SQL_UpdateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SQL_UpdateCompleted(Me, New SQL_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.seldalia.com/SQL_Update_Byte", RequestNamespace:="http://www.seldalia.com/", ResponseNamespace:="http://www.seldalia.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SQL_Update_Byte(ByVal TBname As String, ByVal myid As Integer, ByVal FDname As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal B() As Byte, ByVal ConNo As String, ByVal psd As String) As Boolean
        ' Six arguments in the declared order: TBname, myid, FDname, B, ConNo, psd.
        Dim results() As Object = Me.Invoke("SQL_Update_Byte", New Object() {TBname, myid, FDname, B, ConNo, psd})
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub SQL_Update_ByteAsync(ByVal TBname As String, ByVal myid As Integer, ByVal FDname As String, ByVal B() As Byte, ByVal ConNo As String, ByVal psd As String)
        Me.SQL_Update_ByteAsync(TBname, myid, FDname, B, ConNo, psd, Nothing)
    End Sub
    
    Public Overloads Sub SQL_Update_ByteAsync(ByVal TBname As String, ByVal myid As Integer, ByVal FDname As String, ByVal B() As Byte, ByVal ConNo As String, ByVal psd As String, ByVal userState As Object)
        If (Me.SQL_Update_ByteOperationCompleted Is Nothing) Then
            Me.SQL_Update_ByteOperationCompleted = AddressOf Me.OnSQL_Update_ByteOperationCompleted
        End If
        ' This overload's B parameter has no base64 attribute, but the bytes are still encoded as
        ' base64 because serialization follows the blocking SQL_Update_Byte signature, looked up
        ' by the name passed here.
        Me.InvokeAsync("SQL_Update_Byte", New Object() {TBname, myid, FDname, B, ConNo, psd}, Me.SQL_Update_ByteOperationCompleted, userState)
    End Sub
    
    Private Sub OnSQL_Update_ByteOperationCompleted(ByVal arg As Object)
        If (Not (Me.SQL_Update_ByteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Like the other handlers, it raises the event only when someone has subscribed.
            RaiseEvent SQL_Update_ByteCompleted(Me, New SQL_Update_ByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending async call that was started with this exact userState. Its Completed
    ''' event then fires with Cancelled set to True. Calls started through the overloads without a
    ''' user state all share Nothing as their key.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an endpoint is a local development server: a localhost host on a port of
    ''' 1024 or higher. The constructor and the Url setter use it to choose credentials.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Is compares references, so only Nothing or the String.Empty instance itself returns
        ' early. Any other string, including a relative or malformed URL, reaches the Uri
        ' constructor.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A string that is not an absolute URI makes this constructor throw UriFormatException,
        ' which then surfaces from the constructor or from the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        ' The host test ignores case but requires the literal name localhost, so a loopback IP
        ' address fails it. A URL with no explicit port takes its scheme's default, 80 for HTTP,
        ' which fails the port test.
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any other host, or localhost on a port below 1024, counts as remote.
        Return false
    End Function
End Class
