namespace Libreria.CBIModel {
    using System.Xml.Serialization;

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBISrvInf1 {

        ESBEN,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum DocumentType5Code {

        MSIN,

        CNFA,

        DNFA,

        CINV,

        CREN,

        DEBN,

        HIRI,

        SBIN,

        CMCN,

        SOAC,

        DISP,

        BOLD,

        VCHR,

        AROI,

        TSUT,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum DocumentType3Code {

        RADM,

        RPIN,

        FXDR,

        DISP,

        PUOR,

        SCOR,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CreditDebitCode {

        CRDT,

        DBIT,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum AddressType2Code {

        ADDR,

        PBOX,

        HOME,

        BIZZ,

        MLTO,

        DLVY,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum Priority2Code {

        HIGH,

        NORM,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00", IncludeInSchema=false)]
    public enum ItemChoiceType3 {

        Cd,

        Prtry,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum PaymentMethod3Code {

        CHK,

        TRF,

        TRA,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum NamePrefix1Code {

        DOCT,

        MIST,

        MISS,

        MADM,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00", IncludeInSchema=false)]
    public enum ItemChoiceType2 {

        Cd,

        Prtry,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00", IncludeInSchema=false)]
    public enum ItemChoiceType {

        Cd,

        Prtry,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIStructuredRegulatoryReporting1CD {

        INF,

        SNR,

        CVA,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIRegulatoryReportingType1Code {

        DEBT,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00", IncludeInSchema=false)]
    public enum ItemChoiceType1 {

        Cd,

        Prtry,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIServiceLevel1Code {

        SEPA,

        URGP,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIChequeType1Code {

        CCCH,

        BCHQ,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIRemittanceLocationMethod1Code {

        FAXI,

        EMAL,

        SMSM,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public enum CBIChargeBearerTypeCode {
        
        SLEV,
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class CongruencyInformation {
        
        private string _srvBdyNb;
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="positiveInteger")]
        public string SrvBdyNb {
            get {
                return this._srvBdyNb;
            }
            set {
                this._srvBdyNb = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class DiagnosticInformation {
        
        private string _usrBnk;
        
        private string _diagVers;
        
        private string _chkSbj;
        
        private System.DateTime _chkDt;
        
        public string UsrBnk {
            get {
                return this._usrBnk;
            }
            set {
                this._usrBnk = value;
            }
        }
        
        public string DiagVers {
            get {
                return this._diagVers;
            }
            set {
                this._diagVers = value;
            }
        }
        
        public string ChkSbj {
            get {
                return this._chkSbj;
            }
            set {
                this._chkSbj = value;
            }
        }
        
        public System.DateTime ChkDt {
            get {
                return this._chkDt;
            }
            set {
                this._chkDt = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class ReceiverInformation {
        
        private string _idCBIRecv;
        
        private ReceiverType _recvTyp;
        
        private string _cBIRefrRecv;
        
        public string IdCBIRecv {
            get {
                return this._idCBIRecv;
            }
            set {
                this._idCBIRecv = value;
            }
        }
        
        public ReceiverType RecvTyp {
            get {
                return this._recvTyp;
            }
            set {
                this._recvTyp = value;
            }
        }
        
        public string CBIRefrRecv {
            get {
                return this._cBIRefrRecv;
            }
            set {
                this._cBIRefrRecv = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class SenderInformation {
        
        private string _idCBISend;
        
        private SenderType _sendTyp;
        
        private string _cBIRefrSend;
        
        public string IdCBISend {
            get {
                return this._idCBISend;
            }
            set {
                this._idCBISend = value;
            }
        }
        
        public SenderType SendTyp {
            get {
                return this._sendTyp;
            }
            set {
                this._sendTyp = value;
            }
        }
        
        public string CBIRefrSend {
            get {
                return this._cBIRefrSend;
            }
            set {
                this._cBIRefrSend = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class ServiceInformation {
        
        private ServiceName1 _srvNm;
        
        private string _idE2EMsg;
        
        private System.DateTime _xMLCrtDt;
        
        public ServiceName1 SrvNm {
            get {
                return this._srvNm;
            }
            set {
                this._srvNm = value;
            }
        }
        
        public string IdE2EMsg {
            get {
                return this._idE2EMsg;
            }
            set {
                this._idE2EMsg = value;
            }
        }
        
        public System.DateTime XMLCrtDt {
            get {
                return this._xMLCrtDt;
            }
            set {
                this._xMLCrtDt = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public enum ReceiverType {

        [System.Xml.Serialization.XmlEnumAttribute("Banca Proponente")]
        BancaProponente,

        [System.Xml.Serialization.XmlEnumAttribute("Banca Passiva")]
        BancaPassiva,

        [System.Xml.Serialization.XmlEnumAttribute("Banca Gateway")]
        BancaGateway,

        STD,

        GPA,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public enum SenderType {

        [System.Xml.Serialization.XmlEnumAttribute("Banca Proponente")]
        BancaProponente,

        [System.Xml.Serialization.XmlEnumAttribute("Banca Passiva")]
        BancaPassiva,

        [System.Xml.Serialization.XmlEnumAttribute("Banca Gateway")]
        BancaGateway,

        STD,

        GPA,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrSrv.001.07", TypeName="ServiceName")]
    public enum ServiceName1 {

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IR")]
        PORTINGIR,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IM")]
        PORTINGIM,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IB")]
        PORTINGIB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AL")]
        PORTINGAL,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PC")]
        PORTINGPC,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PE")]
        PORTINGPE,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AP")]
        PORTINGAP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AI")]
        PORTINGAI,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AB")]
        PORTINGAB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-D")]
        PORTINGSLD,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-F4")]
        PORTINGF4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-I4")]
        PORTINGI4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-R4")]
        PORTINGR4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIR")]
        PORTINGEIR,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIM")]
        PORTINGEIM,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIB")]
        PORTINGEIB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EAL")]
        PORTINGEAL,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-BB")]
        PORTINGBB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EP")]
        PORTINGEP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AV")]
        PORTINGAV,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RH")]
        PORTINGRH,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RA")]
        PORTINGRA,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EC")]
        PORTINGEC,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-DT")]
        PORTINGDT,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RP")]
        PORTINGRP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-I")]
        PORTINGSLI,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-A4")]
        PORTINGA4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-Q4")]
        PORTINGQ4,

        [System.Xml.Serialization.XmlEnumAttribute("BON-INIZ-BEN")]
        BONINIZBEN,

        [System.Xml.Serialization.XmlEnumAttribute("ESITO-BON-ORD-BEN")]
        ESITOBONORDBEN,

        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-ITA")]
        ANTFATTITA,

        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-EST")]
        ANTFATTEST,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-ANT-FATT")]
        STATRPTANTFATT,

        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-FATT")]
        INVE2EFATT,

        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-DOC-NON-STRUTT")]
        INVE2EDOCNONSTRUTT,

        [System.Xml.Serialization.XmlEnumAttribute("SALDO-MOV-INTR")]
        SALDOMOVINTR,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-ITA")]
        DISPPAGITA,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-SEPA")]
        DISPPAGSEPA,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG")]
        STATRPTDISPPAG,

        [System.Xml.Serialization.XmlEnumAttribute("AVV-BON-IN")]
        AVVBONIN,

        [System.Xml.Serialization.XmlEnumAttribute("AVV-ISTR")]
        AVVISTR,

        [System.Xml.Serialization.XmlEnumAttribute("INF-TRF")]
        INFTRF,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDC")]
        INCSDDC,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDB")]
        INCSDDB,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-INC-SDD")]
        STATRPTINCSDD,

        [System.Xml.Serialization.XmlEnumAttribute("INF-ACCT-RT")]
        INFACCTRT,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-PSD")]
        STATRPTPSD,

        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH")]
        CBILLBATCH,

        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH-BILLER")]
        CBILLBATCHBILLER,

        [System.Xml.Serialization.XmlEnumAttribute("CERT-CRED-REQ")]
        CERTCREDREQ,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-CERT-CRED")]
        STATRPTCERTCRED,

        [System.Xml.Serialization.XmlEnumAttribute("INF-STMT")]
        INFSTMT,

        [System.Xml.Serialization.XmlEnumAttribute("SALDI-ANAG-TRIB")]
        SALDIANAGTRIB,

        [System.Xml.Serialization.XmlEnumAttribute("ESITO-SALDI-ANAG-TRIB")]
        ESITOSALDIANAGTRIB,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAC")]
        INCSEDAC,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAD")]
        INCSEDAD,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-EST")]
        DISPPAGEST,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG-EST")]
        STATRPTDISPPAGEST,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIHdrTrt.001.07")]
    public enum ServiceName {

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IR")]
        PORTINGIR,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IM")]
        PORTINGIM,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IB")]
        PORTINGIB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AL")]
        PORTINGAL,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PC")]
        PORTINGPC,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PE")]
        PORTINGPE,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AP")]
        PORTINGAP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AI")]
        PORTINGAI,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AB")]
        PORTINGAB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-D")]
        PORTINGSLD,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-F4")]
        PORTINGF4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-I4")]
        PORTINGI4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-R4")]
        PORTINGR4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIR")]
        PORTINGEIR,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIM")]
        PORTINGEIM,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIB")]
        PORTINGEIB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EAL")]
        PORTINGEAL,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-BB")]
        PORTINGBB,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EP")]
        PORTINGEP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AV")]
        PORTINGAV,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RH")]
        PORTINGRH,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RA")]
        PORTINGRA,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EC")]
        PORTINGEC,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-DT")]
        PORTINGDT,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RP")]
        PORTINGRP,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-I")]
        PORTINGSLI,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-A4")]
        PORTINGA4,

        [System.Xml.Serialization.XmlEnumAttribute("PORTING-Q4")]
        PORTINGQ4,

        [System.Xml.Serialization.XmlEnumAttribute("BON-INIZ-BEN")]
        BONINIZBEN,

        [System.Xml.Serialization.XmlEnumAttribute("ESITO-BON-ORD-BEN")]
        ESITOBONORDBEN,

        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-ITA")]
        ANTFATTITA,

        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-EST")]
        ANTFATTEST,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-ANT-FATT")]
        STATRPTANTFATT,

        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-FATT")]
        INVE2EFATT,

        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-DOC-NON-STRUTT")]
        INVE2EDOCNONSTRUTT,

        [System.Xml.Serialization.XmlEnumAttribute("SALDO-MOV-INTR")]
        SALDOMOVINTR,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-ITA")]
        DISPPAGITA,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-SEPA")]
        DISPPAGSEPA,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG")]
        STATRPTDISPPAG,

        [System.Xml.Serialization.XmlEnumAttribute("AVV-BON-IN")]
        AVVBONIN,

        [System.Xml.Serialization.XmlEnumAttribute("AVV-ISTR")]
        AVVISTR,

        [System.Xml.Serialization.XmlEnumAttribute("INF-TRF")]
        INFTRF,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDC")]
        INCSDDC,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDB")]
        INCSDDB,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-INC-SDD")]
        STATRPTINCSDD,

        [System.Xml.Serialization.XmlEnumAttribute("INF-ACCT-RT")]
        INFACCTRT,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-PSD")]
        STATRPTPSD,

        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH")]
        CBILLBATCH,

        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH-BILLER")]
        CBILLBATCHBILLER,

        [System.Xml.Serialization.XmlEnumAttribute("CERT-CRED-REQ")]
        CERTCREDREQ,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-CERT-CRED")]
        STATRPTCERTCRED,

        [System.Xml.Serialization.XmlEnumAttribute("INF-STMT")]
        INFSTMT,

        [System.Xml.Serialization.XmlEnumAttribute("SALDI-ANAG-TRIB")]
        SALDIANAGTRIB,

        [System.Xml.Serialization.XmlEnumAttribute("ESITO-SALDI-ANAG-TRIB")]
        ESITOSALDIANAGTRIB,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAC")]
        INCSEDAC,

        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAD")]
        INCSEDAD,

        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-EST")]
        DISPPAGEST,

        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG-EST")]
        STATRPTDISPPAGEST,
    }

    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBISgnInf.001.04")]
    public enum RecerencePlatform {

        A,
    }
}
