Namespace WSTimbradoProd
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EnviarXmlCancelacionCFDIUsrCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarXmlCancelacionCFDIUsrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ConsultaCancelacionCFDIUsrCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaCancelacionCFDIUsrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TimbradoCFDStrCompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoCFDStrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TimbradoCFDStrXMLCompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoCFDStrXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetEstatuUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetEstatuUserCompletedEventArgs)
    
End Namespace
