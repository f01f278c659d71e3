' Bridge for a gap of Mono: its enableWebScript reads every request parameter from a member named "d"
' and rejects {"CustId":"..."}. Placed after <enableWebScript/> in Web.config, this endpoint behavior
' gives each operation a request formatter that reads the JSON members named after the contract's
' parameters; replies are still written by enableWebScript's own formatter ({"d":...}). It also
' clears the ambient transaction that Mono's WCF can leave on a pool thread (see DeserializeRequest).
Imports System.Runtime.Serialization.Json
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Configuration
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher

Public Class NamedJsonParametersElement
    Inherits BehaviorExtensionElement

    Public Overrides ReadOnly Property BehaviorType() As Type
        Get
            Return GetType(NamedJsonParametersBehavior)
        End Get
    End Property

    Protected Overrides Function CreateBehavior() As Object
        Return New NamedJsonParametersBehavior()
    End Function
End Class

Public Class NamedJsonParametersBehavior
    Implements IEndpointBehavior

    Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal dispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        For Each op In endpoint.Contract.Operations
            Dim dispatchOp = dispatcher.DispatchRuntime.Operations(op.Name)
            dispatchOp.Formatter = New NamedJsonParametersFormatter(op.Messages(0).Body.Parts, dispatchOp.Formatter)
        Next
    End Sub

    Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal parameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal runtime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
    End Sub

    Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub
End Class

Public Class NamedJsonParametersFormatter
    Implements IDispatchMessageFormatter

    Private ReadOnly _parts As MessagePartDescriptionCollection
    Private ReadOnly _replyFormatter As IDispatchMessageFormatter

    Public Sub New(ByVal parts As MessagePartDescriptionCollection, ByVal replyFormatter As IDispatchMessageFormatter)
        _parts = parts
        _replyFormatter = replyFormatter
    End Sub

    Public Sub DeserializeRequest(ByVal message As Message, ByVal parameters() As Object) Implements IDispatchMessageFormatter.DeserializeRequest
        ' Mono's WCF leaves a transaction scope open on a pool thread that opened a listener; an
        ' operation run later on that thread would enlist its EF work in that never-ending
        ' transaction and keep the in-memory tables locked.
        Transactions.Transaction.Current = Nothing
        ' The JSON object arrives mapped to XML: <root type="object"><CustId>...</CustId></root>.
        Dim body = message.GetReaderAtBodyContents()
        body.ReadStartElement()
        While body.IsStartElement()
            Dim part = _parts.FirstOrDefault(Function(p) p.Name = body.LocalName)
            If part Is Nothing Then
                body.Skip()
            Else
                parameters(part.Index) = New DataContractJsonSerializer(part.Type, part.Name).ReadObject(body)
            End If
        End While
    End Sub

    Public Function SerializeReply(ByVal messageVersion As MessageVersion, ByVal parameters() As Object, ByVal result As Object) As Message Implements IDispatchMessageFormatter.SerializeReply
        Return _replyFormatter.SerializeReply(messageVersion, parameters, result)
    End Function
End Class
