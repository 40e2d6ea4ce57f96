/*
 * Holds one office with its registry link, tax code, name, bank account, authorization details and
 * full registry record. Every setter raises PropertyChanged through the base class's
 * OnPropertyChanged.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;

namespace GestoreStampe.Model
{
    /// <summary>
    /// Office record built from the studio table; RagionprineVane and CodiceFiscale are filled from
    /// bridator linked registry record rather than from the studio row.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// GetStudio passes this key to GetAnagrafica to fill Anagrafica.
        /// </summary>
        private int idanagrafica;
        private string codicefiscale;
        private string ragionprinevane;
        private string iban;
        private string numeroautorizzazionelul;
        private DateTime? dataautorizzazionelul;
        private int? sedeautorizzazionelul;
        private bool? swstampastudiolul;
        /// <summary>
        /// Holds the full registry record, fetched separately for each office. It is null on the Id
        /// 0 entry that the view model adds at the head of its office list.
        /// </summary>
        private Anagrafica anagrafica;

        /// <summary>
        /// Id 0 is taken by the view model's entry meaning all offices. CaricaAziendeSelezionate
        /// treats that id as no office filter.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdAnagrafica { get { return idanagrafica; } set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); } }
        public string CodiceFiscale { get { return codicefiscale; } set { codicefiscale = value; OnPropertyChanged(nameof(CodiceFiscale)); } }
        public string RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value; OnPropertyChanged(nameof(RagionprineVane)); } }
        public string Iban { get { return iban; } set { iban = value; OnPropertyChanged(nameof(Iban)); } }
        public string NumeroAutorizzazioneLul { get { return numeroautorizzazionelul; } set { numeroautorizzazionelul = value; OnPropertyChanged(nameof(NumeroAutorizzazioneLul)); } }
        public DateTime? DataAutorizzazioneLul { get { return dataautorizzazionelul; } set { dataautorizzazionelul = value; OnPropertyChanged(nameof(DataAutorizzazioneLul)); } }
        public int? SedeAutorizzazioneLul { get { return sedeautorizzazionelul; } set { sedeautorizzazionelul = value; OnPropertyChanged(nameof(SedeAutorizzazioneLul)); } }
        public bool? swStampaStudioLul { get { return swstampastudiolul; } set { swstampastudiolul = value; OnPropertyChanged(nameof(swStampaStudioLul)); } }
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged(nameof(Anagrafica)); } }
    }
}
