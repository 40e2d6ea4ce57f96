/*
 * Holds a record with id, codice fiscale, RagionprineVane, IBAN and the LUL authorization number,
 * date and office, plus a print flag. It links to an Anagrafica both by IdAnagrafica and as an
 * object. Each setter stores the value and calls OnPropertyChanged with nameof.
 */
using System;
using GestioneAnagrafica.Model;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Studio:ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return this.id; }
            set { this.id = value; OnPropertyChanged(nameof(Id)); }
        }


        /// <summary>
        /// Nothing here ties IdAnagrafica to the Anagrafica object further down; each is assigned
        /// on its own.
        /// </summary>
        private Int32 idanagrafica;

        public Int32 IdAnagrafica
        {
            get { return this.idanagrafica; }
            set { this.idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); }
        }


        private string codicefiscale;

        public string CodiceFiscale
        {
            get { return this.codicefiscale; }
            set { this.codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return this.ragionprinevane; }
            set { this.ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); }
        }

        private string iban;

        public string Iban
        {
            get { return this.iban; }
            set { this.iban = value; OnPropertyChanged(nameof(Iban)); }
        }

        private string numeroautorizzazionelul;

        public string NumeroAutorizzazioneLul
        {
            get { return this.numeroautorizzazionelul; }
            set { this.numeroautorizzazionelul = value; OnPropertyChanged(nameof(NumeroAutorizzazioneLul)); }
        }


        /// <summary>
        /// The LUL date and office are nullable, so a record without an authorization keeps null in
        /// them. The number is a string that may also be null.
        /// </summary>
        private DateTime? dataautorizzazionelul;

        public DateTime? DataAutorizzazioneLul
        {
            get { return this.dataautorizzazionelul; }
            set { this.dataautorizzazionelul = value; OnPropertyChanged(nameof(DataAutorizzazioneLul)); }
        }


        private Int32? sedeautorizzazionelul;

        public Int32? SedeAutorizzazioneLul
        {
            get { return this.sedeautorizzazionelul; }
            set { this.sedeautorizzazionelul = value; OnPropertyChanged(nameof(SedeAutorizzazioneLul)); }
        }


        /// <summary>
        /// A nullable flag: null is distinct from false and needs an explicit comparison such as ==
        /// true.
        /// </summary>
        private Boolean? swstampastudiolul;

        public Boolean? swStampaStudioLul
        {
            get { return this.swstampastudiolul; }
            set { this.swstampastudiolul = value; OnPropertyChanged(nameof(swStampaStudioLul)); }
        }

        private Anagrafica anagrafica;

        public Anagrafica Anagrafica
        {
            get { return this.anagrafica; }
            set { this.anagrafica = value; OnPropertyChanged(nameof(Anagrafica)); }
        }



    }
}
