/*
 * Describes one entry of the list that the view model loads through provider.GetStudio and shows
 * as the print filter. Every setter writes its backing field and then raises OnPropertyChanged
 * with a hard-coded name, so bound controls refresh. Each name string must match its property
 * exactly, including the mixed case of RagionprineVane and swStampaStudioLul, or bindings will not
 * update.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace OccupazioneArchivi.Model
{
    /// <summary>
    /// An office entry used as the report filter; only Id is read by the print step, the rest
    /// describes the office and bridator payroll book authorisation.
    /// </summary>
    public class Studio:ZENRELORModel
    {
        /// <summary>
        /// StampaDati passes this Id to GetDatiStampa as the last argument.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idanagrafica;
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }
        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }
        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }
        private string iban;
        public string Iban
        {
            get { return iban; }
            set { iban = value; OnPropertyChanged("Iban"); }
        }
        private string numeroautorizzazionelul;
        public string NumeroAutorizzazioneLul
        {
            get { return numeroautorizzazionelul; }
            set { numeroautorizzazionelul = value; OnPropertyChanged("NumeroAutorizzazioneLul"); }
        }
        /// <summary>
        /// Nullable, so an entry can have no date set.
        /// </summary>
        private DateTime? dataautorizzazionelul;
        public DateTime? DataAutorizzazioneLul
        {
            get { return dataautorizzazionelul; }
            set { dataautorizzazionelul = value; OnPropertyChanged("DataAutorizzazioneLul"); }
        }
        private int? sedeautorizzazionelul;
        public int? SedeAutorizzazioneLul
        {
            get { return sedeautorizzazionelul; }
            set { sedeautorizzazionelul = value; OnPropertyChanged("SedeAutorizzazioneLul"); }
        }
        /// <summary>
        /// Nullable bool with three states: true, false or unset.
        /// </summary>
        private bool? swstampastudiolul;
        public bool? swStampaStudioLul
        {
            get { return swstampastudiolul; }
            set { swstampastudiolul = value; OnPropertyChanged("swStampaStudioLul"); }
        }
        /// <summary>
        /// The object reference and IdAnagrafica are separate fields, and nothing in this class
        /// keeps them in step.
        /// </summary>
        private Anagrafica anagrafica;
        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }
    }
}
