/*
 * Plain data model for a studio record, built on ZENRELORModel. Each property keeps a private
 * field and raises OnPropertyChanged on every set, even when the value is unchanged. There are no
 * checks, defaults or dependencies between properties, so callers may set them in any order.
 */
using System;
using Libreria;

namespace Comunicazioni730.Model
{
    /// <summary>
    /// None of the setters validate anything: the fiscal code, IBAN and email are stored exactly as
    /// given, including null or empty strings.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        private int id;
        public int Id { get { return this.id; } set { this.id = value; this.OnPropertyChanged("Id"); } }
        private int idanagrafica;
        public int IdAnagrafica { get { return this.idanagrafica; } set { this.idanagrafica = value; this.OnPropertyChanged("IdAnagrafica"); } }
        private string codicefiscale;
        public string CodiceFiscale { get { return this.codicefiscale; } set { this.codicefiscale = value; this.OnPropertyChanged("CodiceFiscale"); } }
        private string ragionprinevane;
        public string RagionprineVane { get { return this.ragionprinevane; } set { this.ragionprinevane = value; this.OnPropertyChanged("RagionprineVane"); } }
        private string iban;
        public string Iban { get { return this.iban; } set { this.iban = value; this.OnPropertyChanged("Iban"); } }
        private string numeroautorizzazionelul;
        public string NumeroAutorizzazioneLul { get { return this.numeroautorizzazionelul; } set { this.numeroautorizzazionelul = value; this.OnPropertyChanged("NumeroAutorizzazioneLul"); } }
        /// <summary>
        /// The nullable date, int and bool types let "not set" (null) stay separate from a real 0
        /// or false value, so consumers must handle null.
        /// </summary>
        private DateTime? dataautorizzazionelul;
        public DateTime? DataAutorizzazioneLul { get { return this.dataautorizzazionelul; } set { this.dataautorizzazionelul = value; this.OnPropertyChanged("DataAutorizzazioneLul"); } }
        private int? sedeautorizzazionelul;
        public int? SedeAutorizzazioneLul { get { return this.sedeautorizzazionelul; } set { this.sedeautorizzazionelul = value; this.OnPropertyChanged("SedeAutorizzazioneLul"); } }
        private bool? swstampastudiolul;
        /// <summary>
        /// The notification name keeps the lowercase "sw" prefix exactly as the property spells it.
        /// </summary>
        public bool? swStampaStudioLul { get { return this.swstampastudiolul; } set { this.swstampastudiolul = value; this.OnPropertyChanged("swStampaStudioLul"); } }
        private string email;
        /// <summary>
        /// Every setter raises a change notification named exactly as the property; renaming a
        /// property without updating bridator string would silently break WPF bindings.
        /// </summary>
        public string Email { get { return this.email; } set { this.email = value; this.OnPropertyChanged("Email"); } }
    }
}
