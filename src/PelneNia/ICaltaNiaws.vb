Option Strict On
Option Explicit On


Namespace PelneNia
    
    ''' <summary>
    ''' WCF service contract whose ConfigurationName ties it to the client endpoint configuration
    ''' entry named "PelneNia.ICaltaNiaws".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="PelneNia.ICaltaNiaws")>  _
    Public Interface ICaltaNiaws
        
        ''' <summary>
        ''' Action and ReplyAction must match the service's SOAP actions exactly. ByRef lets the
        ''' reply send back a changed DatosCliente along with the Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaltaNiaws/Login", ReplyAction:="http://tempuri.org/ICaltaNiaws/LoginResponse")>  _
        Function Login(ByRef cDatosCliente As DatosCliente) As Boolean
        
        ''' <summary>
        ''' Every argument is ByRef, so all eight objects can come back updated from the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ICaltaNiaws/Calcular", ReplyAction:="http://tempuri.org/ICaltaNiaws/CalcularResponse")>  _
        Function Calcular(ByRef cDatosCliente As DatosCliente, ByRef cBasesAisladas As AcBasesAisladas, ByRef cBasesCantilever As AcBasesCantilever, ByRef cColumnas2005 As AcColumnas2005, ByRef cLosasVigasCYPE As AcLosasVigasCYPE, ByRef cSubmurales As AcSubmurales, ByRef cCambiosLosasVigasCYPE As AcCambiosLosasVigasCYPE, ByRef cPlanoCaltaNia As AcCaltaNiaCAD) As Boolean
    End Interface
End Namespace
