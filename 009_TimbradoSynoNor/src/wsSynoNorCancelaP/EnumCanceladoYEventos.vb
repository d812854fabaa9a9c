Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorCancelaP

    '''<remarks/>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Enum EnumCancelado

        '''<remarks/>
        NoValido = 0

        '''<remarks/>
        Cancelado = 1

        '''<remarks/>
        PreviamenteCancelado = 2

        '''<remarks/>
        NoCorrespondeAlEmisor = 3

        '''<remarks/>
        NoAplicableParaCancelacion = 4

        '''<remarks/>
        UUIDNoExiste = 5

        '''<remarks/>
        NoIdentificado206 = 6

        '''<remarks/>
        NoIdentificado207 = 7

        '''<remarks/>
        NoIdentificado208 = 8

        '''<remarks/>
        NoIdentificado209 = 9

        '''<remarks/>
        NoIdentificado210 = 10

        '''<remarks/>
        NoVerificado = 11

        '''<remarks/>
        UsuarioNoExiste = 12

        '''<remarks/>
        NoCumpleConEstandarXSD = 13

        '''<remarks/>
        SelloDelEmisorInvalido = 14

        '''<remarks/>
        CSDEmisorNoCorrespondeRFC = 15

        '''<remarks/>
        CSDEmisorRevocado = 16

        '''<remarks/>
        FechaEmisionFueraDeVigencia = 17

        '''<remarks/>
        CSDesFIEL = 18

        '''<remarks/>
        TimbrePrevio = 19

        '''<remarks/>
        CSDNoValidoPorSAT = 20

        '''<remarks/>
        FechaMayor72Horas = 21

        '''<remarks/>
        RFCSinValidesDeObligacion = 22

        '''<remarks/>
        FechaInferiorAEnero = 23

        '''<remarks/>
        RetencionCancelado = 24

        '''<remarks/>
        RetencionPreviamenteCancelado = 25

        '''<remarks/>
        RetencionNoCorrespondeEmisor = 26

        '''<remarks/>
        RetencionNoExiste = 27
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub TestCancelaCFDICompletedEventHandler(ByVal sender As Object, ByVal e As TestCancelaCFDICompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub TestCancelaCFDIConsultaSATCompletedEventHandler(ByVal sender As Object, ByVal e As TestCancelaCFDIConsultaSATCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub TestCancelaCFDIv4CompletedEventHandler(ByVal sender As Object, ByVal e As TestCancelaCFDIv4CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub CancelaCFDICompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDICompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub CancelaCFDIConsultaSATCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDIConsultaSATCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub CancelaCFDIv4CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDIv4CompletedEventArgs)

End Namespace
