namespace LibreriaWS.WSAttivazioni {
    
    /// <summary>
    /// The members of an e-invoicing customer that the e-invoicing part reads and the generated
    /// proxy lacks: the user on the exchange portal and the time of the last download.
    /// </summary>
    public partial class FE {
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Utente { get; set; }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public System.Nullable<System.DateTime> DataUltimaRicezione { get; set; }
    }
    
    /// <summary>
    /// The members of a year's e-invoicing record that the e-invoicing part reads and the generated
    /// proxy lacks: the user, the exchange portal and its login, and the company code on the portal.
    /// </summary>
    public partial class FEAnno {
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public string Utente { get; set; }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=11)]
        public string Portale { get; set; }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public string Username { get; set; }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=13)]
        public string PasswordSito { get; set; }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=14)]
        public string CodiceAzienda { get; set; }
    }
}
