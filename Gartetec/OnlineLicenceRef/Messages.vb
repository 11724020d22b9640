''' <summary>
''' The message contracts of the licence web service's operations (SOAP 1.1, namespace http://gartetec.com/): for each
''' operation a request and a response message whose Body is the operation's element, with the bodies that
''' Reference.vb does not hold.
''' </summary>
Namespace OnlineLicenceRef

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class saveMiseEnPageRequest
        ''' <summary>
        ''' With IsWrapped False, the Body member itself becomes the SOAP body element. This Name
        ''' and namespace must therefore equal the operation's element name exactly, or the service
        ''' will not match the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="saveMiseEnPage", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As saveMiseEnPageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class saveMiseEnPageResponse
        ''' <summary>
        ''' Replies are read from an element named after the operation plus "Response". Every
        ''' response class below follows the same rule.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="saveMiseEnPageResponse", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As saveMiseEnPageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class saveMiseEnPageResponseBody
        ''' <summary>
        ''' Not marked required, so a reply without this element leaves the result Nothing instead
        ''' of failing. EmitDefaultValue False only matters when writing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public saveMiseEnPageResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getMiseEnPageRequest
        ''' <summary>
        ''' Same unwrapped layout as saveMiseEnPage: the body element is getMiseEnPage in the
        ''' service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMiseEnPage", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getMiseEnPageRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getMiseEnPageResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getMiseEnPageResponse", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getMiseEnPageResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getMiseEnPageResponseBody
        ''' <summary>
        ''' The result arrives as a single string. Any structure inside it has to be read by the
        ''' caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public getMiseEnPageResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceDemoRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicenceDemo", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceDemoRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getLicenceDemoRequestBody
        ''' <summary>
        ''' Element names follow the field names, and XML names are case-sensitive. This operation
        ''' sends IDCM in capitals, while getLicenceDemoV2 and logError send idcm.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public IDCM As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceDemoResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicenceDemoResponse", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceDemoResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getLicenceDemoResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public getLicenceDemoResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceDemoV2Request
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicenceDemoV2", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceDemoV2RequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getLicenceDemoV2RequestBody
        ''' <summary>
        ''' Order sets the element sequence: idcm, nom, compagnie, telephone, email, then the two
        ''' flags. Changing an Order value changes the XML the service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public idcm As String

        ''' <summary>
        ''' Each of these strings is left out of the request entirely when it is Nothing, because
        ''' EmitDefaultValue is False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public nom As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
        Public compagnie As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)> _
        Public telephone As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)> _
        Public email As String

        ''' <summary>
        ''' IsRequired True makes both Booleans always written, False included. It also makes
        ''' reading fail if either element is absent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=5)> _
        Public noticeFormation As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True, Order:=6)> _
        Public noticeGeneral As Boolean
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceDemoV2Response
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicenceDemoV2Response", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceDemoV2ResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getLicenceDemoV2ResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public getLicenceDemoV2Result As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class logErrorRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="logError", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As logErrorRequestBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class logErrorRequestBody
        ''' <summary>
        ''' The brackets let the VB keyword Error serve as a field name. The element on the wire is
        ''' still named error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public [error] As String

        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)> _
        Public sysinfo As String

        ''' <summary>
        ''' idcm comes third here, after the error text and the system information, unlike in
        ''' getLicenceDemoV2, where it is first.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)> _
        Public idcm As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class logErrorResponse
        ''' <summary>
        ''' The body class below has no members, so the reply carries only an empty logErrorResponse
        ''' element and returns no data to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="logErrorResponse", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As logErrorResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class logErrorResponseBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceRequest
        ''' <summary>
        ''' getLicence uses the same unwrapped request and response pair as the other operations in
        ''' this namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicence", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceRequestBody
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class getLicenceResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="getLicenceResponse", [Namespace]:="http://gartetec.com/", Order:=0)> _
        Public Body As getLicenceResponseBody
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://gartetec.com/")> _
    Partial Public Class getLicenceResponseBody
        ''' <summary>
        ''' As with each result string here, it is not required and stays Nothing when the reply
        ''' omits it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public getLicenceResult As String
    End Class
End Namespace
