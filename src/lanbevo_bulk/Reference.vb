' Declares the SOAP contract of a remote notification service and a client proxy that calls it
' over Windows Communication Foundation. The interface fixes each operation's SOAP action and its
' XML-serializer wire format, and the client class implements every operation by forwarding its
' arguments unchanged to the channel held by ClientBase, returning whatever the service replies.
' The only shared state is that channel: it opens on the first call and is reused by later calls
' on the same instance. A faulted instance cannot be reused, so callers create a new client after
' a communication failure.
Option Strict On
Option Explicit On


Namespace lanbevo_bulk
    
    ''' <summary>
    ''' ConfigurationName is the key that the endpoint configuration constructors look up as the
    ''' contract of an endpoint element in the application configuration, so renaming it breaks
    ''' those lookups unless the configuration changes too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://vp.notify-gateway.example/", ConfigurationName:="lanbevo_bulk.sms_serviceSoap")>  _
    Public Interface sms_serviceSoap
        
        ''' <summary>
        ''' Every operation uses XmlSerializerFormat, so parameters and results travel as plain
        ''' XML-serialized elements in the service's namespace, and ReplyAction "*" accepts any
        ''' reply action header rather than checking a specific one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/good_version", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function good_version(ByVal ver As Double) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/good_version_notifikator", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function good_version_notifikator(ByVal ver As Double) As Boolean
        
        ''' <summary>
        ''' Operations that return DataSet get their tables, columns and rows from the schema and
        ''' data the service sends back, so their shape is decided at run time by the service and
        ''' not by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_sent_sms", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_sent_sms(ByVal ac As String) As System.Data.DataSet
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_price", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_price(ByVal ac As String) As String
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_casy", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_casy() As System.Data.DataSet
        
        ''' <summary>
        ''' The four Booleans and the two Dates are sent by position, so swapping two of them
        ''' compiles and still sends a valid request while silently changing which records the
        ''' service is asked for.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/search", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function search(ByVal ac As String, ByVal bSent As Boolean, ByVal bUnsent As Boolean, ByVal bSMSOnly As Boolean, ByVal bEmailOnly As Boolean, ByVal datumOd As Date, ByVal datumDo As Date, ByVal tc As String) As System.Data.DataSet
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/nt_pozvanky", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function nt_pozvanky() As System.Data.DataSet
        
        ''' <summary>
        ''' Subs here are still request-reply operations because none is marked IsOneWay, so the
        ''' caller blocks until the service answers and a SOAP fault surfaces as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/delete_pozvanka_calendar", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Sub delete_pozvanka_calendar(ByVal ac As String, ByVal pkid As Double)
        
        ''' <summary>
        ''' Identifiers declared as Double are sent as xs:double, so whole numbers up to 2^53
        ''' round-trip exactly, while 2^53 + 1 would arrive as 2^53.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/save_pozvanka_calendar", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Sub save_pozvanka_calendar(ByVal ac As String, ByVal DorucenieID As Double, ByVal TypPozvankyID As Double, ByVal sms As String, ByVal email As String, ByVal datum As Date, ByVal telefonne_cislo As String, ByVal email_adresa As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/save_pozvanka", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Sub save_pozvanka(ByVal ac As String, ByVal pkid As Double, ByVal TypPozvankyID As Double, ByVal nazov As String, ByVal sms As String, ByVal email As String, ByVal dni As Double, ByVal cas As Double)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_typy_pozvanok", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_typy_pozvanok(ByVal ac As String, ByVal TypPozvankyID As Double) As System.Data.DataSet
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_typy_pozvanokZA", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_typy_pozvanokZA(ByVal ac As String, ByVal TypPozvankyID As Double) As System.Data.DataSet
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/get_credit", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function get_credit(ByVal ac As String) As Double
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/send_sms", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function send_sms(ByVal ac As String, ByVal phone As String, ByVal msg As String) As Double
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://vp.notify-gateway.example/user_activation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute()>  _
        Function user_activation(ByVal Hash As String) As String
    End Interface
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Partial Class sms_serviceSoapClient
        Inherits System.ServiceModel.ClientBase(Of Notifikator.lanbevo_bulk.sms_serviceSoap)
        Implements Notifikator.lanbevo_bulk.sms_serviceSoap
        
        ''' <summary>
        ''' Uses the only endpoint configured for this contract, and the base class throws
        ''' InvalidOperationException when there are none or several.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks one named endpoint when the configuration holds more than one for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours of the named endpoint but replaces its address with the
        ''' given string, which must be a valid absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all, because binding and address are both supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Each member below reaches the service only through MyBase.Channel, whose first access
        ''' opens the channel, so the first call also pays connection setup and can fail with a
        ''' communication error.
        ''' </summary>
        Public Function good_version(ByVal ver As Double) As Boolean Implements Notifikator.lanbevo_bulk.sms_serviceSoap.good_version
            ' Exceptions from the channel, such as FaultException, TimeoutException or
            ' CommunicationException, reach the caller unchanged because nothing here catches
            ' them.
            Return MyBase.Channel.good_version(ver)
        End Function
        
        Public Function good_version_notifikator(ByVal ver As Double) As Boolean Implements Notifikator.lanbevo_bulk.sms_serviceSoap.good_version_notifikator
            Return MyBase.Channel.good_version_notifikator(ver)
        End Function
        
        Public Function get_sent_sms(ByVal ac As String) As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_sent_sms
            Return MyBase.Channel.get_sent_sms(ac)
        End Function
        
        Public Function get_price(ByVal ac As String) As String Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_price
            Return MyBase.Channel.get_price(ac)
        End Function
        
        Public Function get_casy() As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_casy
            Return MyBase.Channel.get_casy
        End Function
        
        ''' <summary>
        ''' Passes the arguments in the same order as the contract, and this forwarding keeps the
        ''' two orders in step.
        ''' </summary>
        Public Function search(ByVal ac As String, ByVal bSent As Boolean, ByVal bUnsent As Boolean, ByVal bSMSOnly As Boolean, ByVal bEmailOnly As Boolean, ByVal datumOd As Date, ByVal datumDo As Date, ByVal tc As String) As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.search
            Return MyBase.Channel.search(ac, bSent, bUnsent, bSMSOnly, bEmailOnly, datumOd, datumDo, tc)
        End Function
        
        Public Function nt_pozvanky() As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.nt_pozvanky
            Return MyBase.Channel.nt_pozvanky
        End Function
        
        ''' <summary>
        ''' A Sub returns only after the service has replied, so returning without an exception
        ''' means the request was accepted.
        ''' </summary>
        Public Sub delete_pozvanka_calendar(ByVal ac As String, ByVal pkid As Double) Implements Notifikator.lanbevo_bulk.sms_serviceSoap.delete_pozvanka_calendar
            MyBase.Channel.delete_pozvanka_calendar(ac, pkid)
        End Sub
        
        ''' <summary>
        ''' The Date is serialized as xs:dateTime, so its Kind decides whether a time-zone offset is
        ''' written: a Local value carries the machine's offset, while Unspecified carries none.
        ''' </summary>
        Public Sub save_pozvanka_calendar(ByVal ac As String, ByVal DorucenieID As Double, ByVal TypPozvankyID As Double, ByVal sms As String, ByVal email As String, ByVal datum As Date, ByVal telefonne_cislo As String, ByVal email_adresa As String) Implements Notifikator.lanbevo_bulk.sms_serviceSoap.save_pozvanka_calendar
            MyBase.Channel.save_pozvanka_calendar(ac, DorucenieID, TypPozvankyID, sms, email, datum, telefonne_cislo, email_adresa)
        End Sub
        
        Public Sub save_pozvanka(ByVal ac As String, ByVal pkid As Double, ByVal TypPozvankyID As Double, ByVal nazov As String, ByVal sms As String, ByVal email As String, ByVal dni As Double, ByVal cas As Double) Implements Notifikator.lanbevo_bulk.sms_serviceSoap.save_pozvanka
            MyBase.Channel.save_pozvanka(ac, pkid, TypPozvankyID, nazov, sms, email, dni, cas)
        End Sub
        
        Public Function get_typy_pozvanok(ByVal ac As String, ByVal TypPozvankyID As Double) As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_typy_pozvanok
            Return MyBase.Channel.get_typy_pozvanok(ac, TypPozvankyID)
        End Function
        
        Public Function get_typy_pozvanokZA(ByVal ac As String, ByVal TypPozvankyID As Double) As System.Data.DataSet Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_typy_pozvanokZA
            Return MyBase.Channel.get_typy_pozvanokZA(ac, TypPozvankyID)
        End Function
        
        Public Function get_credit(ByVal ac As String) As Double Implements Notifikator.lanbevo_bulk.sms_serviceSoap.get_credit
            Return MyBase.Channel.get_credit(ac)
        End Function
        
        ''' <summary>
        ''' The Double returned by the service is passed through without any interpretation or
        ''' check.
        ''' </summary>
        Public Function send_sms(ByVal ac As String, ByVal phone As String, ByVal msg As String) As Double Implements Notifikator.lanbevo_bulk.sms_serviceSoap.send_sms
            Return MyBase.Channel.send_sms(ac, phone, msg)
        End Function
        
        ''' <summary>
        ''' Hash is forwarded unchanged, and the service's string reply is returned as is.
        ''' </summary>
        Public Function user_activation(ByVal Hash As String) As String Implements Notifikator.lanbevo_bulk.sms_serviceSoap.user_activation
            Return MyBase.Channel.user_activation(Hash)
        End Function
    End Class
End Namespace
