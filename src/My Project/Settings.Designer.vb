Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.webiss.com.br/sinop_wsnfse/NfseServices.svc")>  _
        Public ReadOnly Property InteropNFSe_br_com_webiss_www_NfseServices() As String
            Get
                Return CType(Me("InteropNFSe_br_com_webiss_www_NfseServices"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www3.webiss.com.br/AracajuSE_wsNFSe/NfseServices.svc")>  _
        Public ReadOnly Property InteropNFSe_br_com_webiss_aracaju_NfseServices() As String
            Get
                Return CType(Me("InteropNFSe_br_com_webiss_aracaju_NfseServices"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.issdigitalsod.com.br/WsNFe2/LoteRps.jws")>  _
        Public ReadOnly Property InteropNFSe_br_com_issdigitalsod_www_LoteRpsService() As String
            Get
                Return CType(Me("InteropNFSe_br_com_issdigitalsod_www_LoteRpsService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://bhissdigital.pbh.gov.br/bhiss-ws/nfse")>  _
        Public ReadOnly Property InteropNFSe_br_gov_pbh_bhissdigital_NfseWSService() As String
            Get
                Return CType(Me("InteropNFSe_br_gov_pbh_bhissdigital_NfseWSService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notacarioca.rio.gov.br/WSNacional/nfse.asmx")>  _
        Public ReadOnly Property InteropNFSe_br_gov_rio_notacarioca_Nfse() As String
            Get
                Return CType(Me("InteropNFSe_br_gov_rio_notacarioca_Nfse"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://wsnfsev1.natal.rn.gov.br:8444/axis2/services/NfseWSServiceV1")>  _
        Public ReadOnly Property InteropNFSe_br_gov_rn_natal_wsnfsev1_NfseWSServiceV1() As String
            Get
                Return CType(Me("InteropNFSe_br_gov_rn_natal_wsnfsev1_NfseWSServiceV1"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://wsnfsev1homologacao.natal.rn.gov.br:8443/axis2/services/NfseWSServiceV1")>  _
        Public ReadOnly Property InteropNFSe_br_gov_rn_natal_wsnfsev1homologacao_NfseWSServiceV1() As String
            Get
                Return CType(Me("InteropNFSe_br_gov_rn_natal_wsnfsev1homologacao_NfseWSServiceV1"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://sefazweb.camacari.ba.gov.br/nfse/ws")>  _
        Public ReadOnly Property InteropNFSe_sefazweb_camacari_ba_gov_br_NfseWSService() As String
            Get
                Return CType(Me("InteropNFSe_sefazweb_camacari_ba_gov_br_NfseWSService"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/ConsultaLoteRPS/ConsultaLoteRPS.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml1_ConsultaLoteRPS() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml1_ConsultaLoteRPS"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/ConsultaNfse/ConsultaNfse.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaNfse_ConsultaNfse() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaNfse_ConsultaNfse"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/ConsultaNfseRPS/ConsultaNfseRPS.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaNfseRPS_ConsultaNfseRPS() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaNfseRPS_ConsultaNfseRPS"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/CONSULTASITUACAOLOTERPS/ConsultaSituacaoLoteRPS.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoLoteRPS_ConsultaSituacaoLoteRPS() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoLoteRPS_ConsultaSituacaoLoteRPS"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/ConsultaSituacaoNfse/ConsultaSituacaoNfse.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoNfse_ConsultaSituacaoNfse() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_ConsultaSituacaoNfse_ConsultaSituacaoNfse"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://notahml.salvador.ba.gov.br/rps/ENVIOLOTERPS/EnvioLoteRPS.svc")>  _
        Public ReadOnly Property InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_EnvioLoteRPS() As String
            Get
                Return CType(Me("InteropSigner_br_gov_ba_salvador_sefaz_nfsehml_EnvioLoteRPS"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www3.webiss.com.br/feiradesantanaba_wsnfse/NfseServices.svc")>  _
        Public ReadOnly Property InteropNFSe_br_com_webiss_feirasantana_NfseServices() As String
            Get
                Return CType(Me("InteropNFSe_br_com_webiss_feirasantana_NfseServices"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://producao.ginfes.com.br/ServiceGinfesImpl")>  _
        Public ReadOnly Property InteropNFSe_br_com_ginfes_producao_ServiceGinfesImplService() As String
            Get
                Return CType(Me("InteropNFSe_br_com_ginfes_producao_ServiceGinfesImplService"),String)
            End Get
        End Property
    End Class
End Namespace
