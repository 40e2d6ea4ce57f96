using Controlli.Command;
using Libreria;
using RivalutazioneTFR.DataAccess;
using RivalutazioneTFR.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace RivalutazioneTFR.VVModel
{
    /// <summary>
    /// Modello dello view
    /// </summary>
    public class RivalutazioneTFRVVM : ZENRELORModel
    {
        /// <summary>
        /// Comando per aggiornane il modello
        /// </summary>
        public DelegateCommand AggiornaCommand { get; set; }

        /// <summary>
        /// Nome dell'errore , a fronte dell'update
        /// </summary>
        public string ErroreProvider
        {
            get => erroreprovider;
            set => erroreprovider = value;
        }
        private RivalutazioneTFRProvider provider = null;
        string erroreprovider = string.Empty;
        List<Mese> mesi;

        public List<Mese> Mesi
        {
            get { return mesi; }
            set
            {
                mesi = value;
                OnPropertyChanged("Mesi");
            }
        }

        ObservableCollection<RivalutazioneTFR.Model.RivalutazioneTFR> rivalutazionitfr;
        bool inmodifica = false;
        public RivalutazioneTFRVVM(RivalutazioneTFRProvider provider)
        {
            this.provider = provider;
            Mesi = new List<Mese>();
            // Code 0 is included as an empty entry, whose Descrizione is null, so the combo box
            // can show no month.
            for (int i = 0; i < 13; i++)
            {
                Mesi.Add(new Mese { Codice = i });
            }
            // Loads the list on construction, so creating the view model already queries the
            // database.
            CaricaDati();

        }

        /// <summary>
        /// Elenco delle rivalutazioni presenti su DB
        /// </summary>
        public ObservableCollection<RivalutazioneTFR.Model.RivalutazioneTFR> RivalutazioniTFR
        {
            get { return rivalutazionitfr; }
            set
            {
                rivalutazionitfr = value;
                OnPropertyChanged("RivalutazioniTFR");
            }
        }


        private RivalutazioneTFR.Model.RivalutazioneTFR coefficientecorrente;
        /// <summary>
        /// Setta il coefficiente corrente
        /// </summary>
        public RivalutazioneTFR.Model.RivalutazioneTFR CoefficienteCorrente
        {
            get { return coefficientecorrente; }
            set
            {
                coefficientecorrente = value;
                OnPropertyChanged("CoefficienteCorrente");
            }
        }

        /// <summary>
        /// Andiamo in modifica
        /// </summary>
        public bool InModifica
        {
            get { return inmodifica; }
            set
            {
                inmodifica = value;
                OnPropertyChanged("InModifica");
            }
        }

        public void CaricaDati()
        {

            // The provider returns the same collection instance each time, cleared and refilled;
            // setting it again still raises the change notification.
            RivalutazioniTFR = provider.GetCoefficienti();
        }

        /// <summary>
        /// Aggiornate il coefficiente nello storage
        /// </summary>
        public bool AggiornaCoefficiente()
        {
            // On failure the provider's message is copied so the view can show it; the list is
            // reloaded only after a successful save.
            if (!provider.AggiornaCoefficiente(CoefficienteCorrente))
            {
                ErroreProvider = provider.GetErroreProvider();
                return false;
            }

            CaricaDati();
            return true;
        }

        /// <summary>
        /// Cancella il coefficiente selezionato
        /// </summary>
        public void CancellaCoefficiente()
        {
            // The list is reloaded even when no row matched the Id.
            provider.CancellaCoefficiente(CoefficienteCorrente);
            CaricaDati();
        }

        /// <summary>
        /// Esce dalla pagina
        /// </summary>
        internal void Esci()
        {

            InfoGlobali.ChiudiPagina("RivalutazioneTFR");
        }

        /// <summary>
        /// Abilita il comando aggiorna che aggiorna il coefficiente nel DB
        /// </summary>
        public bool AbilitaAggiornaCommand()
        {
            // With no current item the save command stays disabled.
            if (CoefficienteCorrente == null) return false;
            // IsValid is set only as a side effect of the IDataErrorInfo indexer, so it reflects
            // the last binding validation.
            return CoefficienteCorrente.IsValid;
        }


    }

    /// <summary>
    /// Model mese, serve per il combobox di selezione del mese
    /// </summary>
    public class Mese
    {
        public int Codice { get; set; }

        /// <summary>
        /// Ritorna il nome del mese per la Culture in uso
        /// </summary>
        public string Descrizione
        {
            get
            {
                // GetMonthName accepts 1 to 13; Codice 0 would throw, so it yields null.
                if (Codice != 0)
                    return System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(Codice).ToUpper();
                else
                    return null;

            }
        }
    }
}
