namespace IstatHotel.Model
{
    using Libreria;

    /// <summary>
    /// Sending settings for one property: bridator identity, bridator registered seat and the credentials
    /// used to send guest records. Every setter raises a change notification so bound WPF views
    /// refresh.
    /// </summary>
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        private string indirizzosede;
        private string codicecomunesede;
        private string urlistat;
        private string usernameinvioistat;
        private string passwordinvioistat;
        private string cusr;
        private string apikeyinvioistat;

        public int Id
        {
            get { return id; }
            // The string passed to OnPropertyChanged must match the property name exactly, or
            // bindings will not update. Keep them in step when renaming.
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// Denominazione della struttura ricettiva
        /// </summary>
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Tipo di esercizio strutture ricettive
        /// </summary>
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set { tipoesercizio = value; OnPropertyChanged("TipoEsercizio"); }
        }

        /// <summary>
        /// Categoria stelle o nessuna categoria
        /// </summary>
        public string Categoria
        {
            get { return categoria; }
            set { categoria = value; OnPropertyChanged("Categoria"); }
        }

        /// <summary>
        /// IdAzienda and IdAttivita are nullable, so a property may exist without a linked company
        /// or activity. CodiceAzienda and CodiceAttivita are plain ints and read 0 when unset.
        /// </summary>
        public short? IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }

        public int? IdAttivita
        {
            get { return idattivita; }
            set { idattivita = value; OnPropertyChanged("IdAttivita"); }
        }

        public string ComuneSede
        {
            get { return comunesede; }
            set { comunesede = value; OnPropertyChanged("ComuneSede"); }
        }

        /// <summary>
        /// Codice W01
        /// </summary>
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set { codiceazienda = value; OnPropertyChanged("CodiceAzienda"); }
        }

        /// <summary>
        /// Codice W01
        /// </summary>
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set { codiceattivita = value; OnPropertyChanged("CodiceAttivita"); }
        }

        /// <summary>
        /// Sede struttura ricettiva
        /// </summary>
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set { provinciasede = value; OnPropertyChanged("ProvinciaSede"); }
        }

        /// <summary>
        /// Codice al quale deve essere inviate le schedine
        /// </summary>
        public string CodiceInvioIstat
        {
            // This code, not Id, identifies the property to the receiving service, for example as
            // HotelCode in the stay and end-of-day records.
            get { return codiceinvioistat; }
            set { codiceinvioistat = value; OnPropertyChanged("CodiceInvioIstat"); }
        }
        public string IndirizzoSede
        {
            get { return indirizzosede; }
            set { indirizzosede = value; OnPropertyChanged("IndirizzoSede"); }
        }
        /// <summary>
        /// CodiceComuneSede holds the town code. ComuneSede holds only the display name.
        /// </summary>
        public string CodiceComuneSede
        {
            get { return codicecomunesede; }
            set { codicecomunesede = value; OnPropertyChanged("CodiceComuneSede"); }
        }

        /// <summary>
        ///ws online per invio schedine
        /// </summary>
        public string UrlIstat
        {
            // Endpoint, username, password and API key are kept separately because each regional
            // service uses a different subset of them.
            get { return urlistat; }
            set { urlistat = value; OnPropertyChanged("UrlIstat"); }
        }

        /// <summary>
        /// username per invio schedine
        /// </summary>
        public string UsernameInvioIstat
        {
            get { return usernameinvioistat; }
            set { usernameinvioistat = value; OnPropertyChanged("UsernameInvioIstat"); }
        }

        /// <summary>
        /// password per ivio schedine
        /// </summary>
        public string PasswordInvioIstat
        {
            get { return passwordinvioistat; }
            set { passwordinvioistat = value; OnPropertyChanged("PasswordInvioIstat"); }
        }

        /// <summary>
        /// usato nella regione lombardia
        /// </summary>
        public string CUSR
        {
            // Only filled in for the region that requires it. Elsewhere it can stay null.
            get { return cusr; }
            set { cusr = value; OnPropertyChanged("CUSR"); }
        }

        public string ApiKeyInvioIstat
        {
            get { return apikeyinvioistat; }
            set { apikeyinvioistat = value; OnPropertyChanged("ApiKeyInvioIstat"); }
        }
    }
}
