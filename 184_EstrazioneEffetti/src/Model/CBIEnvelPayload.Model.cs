#pragma warning disable 1591

namespace EstrazioneEffetti.Model {
    using System.Xml.Serialization;
    using System.Xml.Schema;
    using System;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="ServiceName", Namespace="urn:CBI:xsd:CBIHdrTrt.001.07")]
    public enum ServiceName1 {
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IR")]
        PORTINGIR,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IM")]
        PORTINGIM,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-IB")]
        PORTINGIB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AL")]
        PORTINGAL,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PC")]
        PORTINGPC,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-PE")]
        PORTINGPE,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AP")]
        PORTINGAP,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AI")]
        PORTINGAI,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AB")]
        PORTINGAB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-D")]
        PORTINGSLD,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-F4")]
        PORTINGF4,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-I4")]
        PORTINGI4,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-R4")]
        PORTINGR4,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIR")]
        PORTINGEIR,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIM")]
        PORTINGEIM,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EIB")]
        PORTINGEIB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EAL")]
        PORTINGEAL,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-BB")]
        PORTINGBB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EP")]
        PORTINGEP,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-AV")]
        PORTINGAV,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RH")]
        PORTINGRH,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RA")]
        PORTINGRA,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-EC")]
        PORTINGEC,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-DT")]
        PORTINGDT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-RP")]
        PORTINGRP,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-SL-I")]
        PORTINGSLI,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-A4")]
        PORTINGA4,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("PORTING-Q4")]
        PORTINGQ4,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("BON-INIZ-BEN")]
        BONINIZBEN,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("ESITO-BON-ORD-BEN")]
        ESITOBONORDBEN,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-ITA")]
        ANTFATTITA,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("ANT-FATT-EST")]
        ANTFATTEST,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-ANT-FATT")]
        STATRPTANTFATT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-FATT")]
        INVE2EFATT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INV-E2E-DOC-NON-STRUTT")]
        INVE2EDOCNONSTRUTT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("SALDO-MOV-INTR")]
        SALDOMOVINTR,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-ITA")]
        DISPPAGITA,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-SEPA")]
        DISPPAGSEPA,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG")]
        STATRPTDISPPAG,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("AVV-BON-IN")]
        AVVBONIN,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("AVV-ISTR")]
        AVVISTR,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INF-TRF")]
        INFTRF,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDC")]
        INCSDDC,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INC-SDDB")]
        INCSDDB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-INC-SDD")]
        STATRPTINCSDD,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INF-ACCT-RT")]
        INFACCTRT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-PSD")]
        STATRPTPSD,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH")]
        CBILLBATCH,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-BATCH-BILLER")]
        CBILLBATCHBILLER,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CERT-CRED-REQ")]
        CERTCREDREQ,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-CERT-CRED")]
        STATRPTCERTCRED,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INF-STMT")]
        INFSTMT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("SALDI-ANAG-TRIB")]
        SALDIANAGTRIB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("ESITO-SALDI-ANAG-TRIB")]
        ESITOSALDIANAGTRIB,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAC")]
        INCSEDAC,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("INC-SEDAD")]
        INCSEDAD,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-EST")]
        DISPPAGEST,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-DISP-PAG-EST")]
        STATRPTDISPPAGEST,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("FATT-CBI2SDI")]
        FATTCBI2SDI,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("FATT-SDI2CBI")]
        FATTSDI2CBI,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("REMUNERATION-SEDAC")]
        REMUNERATIONSEDAC,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("REMUNERATION-SEDAD")]
        REMUNERATIONSEDAD,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-URGP")]
        DISPPAGURGP,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("USER-MGMT-REQ")]
        USERMGMTREQ,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("STAT-RPT-USER-MGMT")]
        STATRPTUSERMGMT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("FATT-STSDI")]
        FATTSTSDI,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("DISP-PAG-FAST")]
        DISPPAGFAST,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-ENROLLMENT")]
        CBILLENROLLMENT,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-ENROLLMENT-STATUS")]
        CBILLENROLLMENTSTATUS,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("REGISTERED-USER-LIST")]
        REGISTEREDUSERLIST,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-FES-NOTIFICATION")]
        CBILLFESNOTIFICATION,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("CBILL-NOTIFICATION")]
        CBILLNOTIFICATION,
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBISgnInf.001.04")]
    public enum SignatureType {
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("1")]
        Item1,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("2")]
        Item2,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("3")]
        Item3,
        
        /// <remarks/>
        [System.Xml.Serialization.XmlEnumAttribute("4")]
        Item4,
    }
}

#pragma warning restore 1591
