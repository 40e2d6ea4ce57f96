/*
 * Computes the VAT advance for one company activity and year from the previous year's periodic
 * settlements, and writes or deletes the resulting tax entry through the provider. The constructor
 * loads the accounting parameters and the company list. ImpostaAzienda then picks the first
 * activity and the year and runs LeggiValoriEsercizio. That method loads the per-year data, reads
 * last year's settlements by month, runs the CtrEsonero checks and, when they pass, derives
 * ImportoBase, calls CalcoloAcconto and reads any stored tribute. Bound properties raise
 * PropertyChanged so the view follows every step, and both commands take their enabled state from
 * these shared values. EsercizioAcconto must be set before LeggiValoriEsercizio runs, because
 * every lookup is keyed on it and on the year before.
 */
using AccontoIva.DataAccess;
using AccontoIva.Model;
using Tributi = AccontoIva.Model.Tributi;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AccontoIva.VVModel
{ 

    /// <summary>
    /// View model for the VAT advance screen: it loads last year's settlements for the selected
    /// activity, decides whether the advance is due, and computes bridator amount and tax code.
    /// </summary>
    public class AccontoIvaVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;

        private AccontoIvaProvider provider;

        /// <summary>
        /// The bound view; it can be null, for example while the constructor runs, so every focus
        /// call checks it first.
        /// </summary>
        public UCAccontoIva UCAI;

        public event PropertyChangedEventHandler PropertyChanged;

        #region proprietà

        private int esercizioacconto;
        public int EsercizioAcconto
        {
            get { return esercizioacconto; }
            set { esercizioacconto = value; OnPropertyChanged("EsercizioAcconto"); }
        }
        /// <summary>
        /// When true, the previous year's advance is added to the credit and to each branch of
        /// ImportoBase.
        /// </summary>
        private bool sommaacconto;
        public bool SommaAcconto
        {
            get { return sommaacconto; }
            set { sommaacconto = value; OnPropertyChanged("SommaAcconto"); }
        }
        private decimal accontoap;
        public decimal AccontoAP
        {
            get { return accontoap; }
            set { accontoap = value; OnPropertyChanged("AccontoAP"); }
        }
        private decimal finaleap;
        public decimal FinaleAP
        {
            get { return finaleap; }
            set { finaleap = value; OnPropertyChanged("FinaleAP"); }
        }
        private decimal creditoap;
        /// <summary>
        /// Holds only a credit: a December result of -500 with a 200 advance and SommaAcconto gives
        /// -300, while a positive result is clamped to 0.
        /// </summary>
        public decimal CreditoAP
        {
            get { return creditoap; }
            set { creditoap = value; OnPropertyChanged("CreditoAP"); }
        }
        private decimal ottobreap;
        public decimal OttobreAP
        {
            get { return ottobreap; }
            set { ottobreap = value; OnPropertyChanged("OttobreAP"); }
        }
        private decimal novembreap;
        public decimal NovembreAP
        {
            get { return novembreap; }
            set { novembreap = value; OnPropertyChanged("NovembreAP"); }
        }
        private decimal dicembreap;
        public decimal DicembreAP
        {
            get { return dicembreap; }
            set { dicembreap = value; OnPropertyChanged("DicembreAP"); }
        }
        private decimal importobase;
        public decimal ImportoBase
        {
            get { return importobase; }
            set { importobase = value; OnPropertyChanged("ImportoBase"); }
        }
        private decimal importoacconto;
        public decimal ImportoAcconto
        {
            get { return importoacconto; }
            set { importoacconto = value; OnPropertyChanged("ImportoAcconto"); }
        }
        private bool swcalcolo;
        public bool swCalcolo
        {
            get { return swcalcolo; }
            set { swcalcolo = value; OnPropertyChanged("swCalcolo"); }
        }

        /// <summary>
        /// Cutoff date compared with the company's end date in CtrEsonero: 30 November of the
        /// advance year after a monthly previous year, 30 September after a quarterly one.
        /// </summary>
        private DateTime datafineattivita;
        public DateTime DataFineAttivita
        {
            get { return datafineattivita; }
            set { datafineattivita = value; OnPropertyChanged("DataFineAttivita"); }
        }
        private bool swesonero;
        public bool swEsonero
        {
            get { return swesonero; }
            set { swesonero = value; OnPropertyChanged("swEsonero"); }
        }

        /// <summary>
        /// The previous-year debt that yields exactly the minimum advance; CtrEsonero treats a
        /// positive debt below it as not due.
        /// </summary>
        private decimal importobaseacconto;
        public decimal ImportoBaseAcconto
        {
            get { return importobaseacconto; }
            set { importobaseacconto = value; OnPropertyChanged("ImportoBaseAcconto"); }
        }

        /// <summary>
        /// The stored tribute for the current year, amount and code; a nonzero Id enables
        /// CancellaCommand.
        /// </summary>
        private Tributi tributoacconto;
        public Tributi TributoAcconto
        {
            get { return tributoacconto; }
            set { tributoacconto = value; OnPropertyChanged("TributoAcconto"); }
        }
        private string codicetributo;
        public string CodiceTributo
        {
            get { return codicetributo; }
            set { codicetributo = value; OnPropertyChanged("CodiceTributo"); }
        }


        private GestioneAnagrafica.Model.Aziende aziendacorrente;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get => aziendacorrente;
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get => listaaziende;
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get => listaattivita;
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }

        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get => attivitacorrente;
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }
        private Aziendeattivitadatiannuali attivitadatiannuali;
        public Aziendeattivitadatiannuali AttivitaDatiAnnuali
        {
            get => attivitadatiannuali;
            set { attivitadatiannuali = value; OnPropertyChanged("AttivitaDatiAnnuali"); }
        }
        private Aziendeattivitadatiannuali attivitadatiannualiap;
        public Aziendeattivitadatiannuali AttivitaDatiAnnualiAP
        {
            get => attivitadatiannualiap;
            set { attivitadatiannualiap = value; OnPropertyChanged("AttivitaDatiAnnualiAP"); }
        }

        private ObservableCollection<Liquidazioneiva> listaliquidazioniiva;
        public ObservableCollection<Liquidazioneiva> ListaLiquidazioniIva
        {
            get => listaliquidazioniiva;
            set { listaliquidazioniiva = value; OnPropertyChanged("ListaLiquidazioniIva"); }
        }

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public Dgcontabilita DgContabilita { get; set; }


        #endregion
        /// <summary>
        /// Takes the provider from the caller and reads the parameters, companies and activity data
        /// in order; the commands are created only after the first computation has run.
        /// </summary>
        public AccontoIvaVVM(AccontoIvaProvider provider)
        {
            this.provider = provider;
            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // First throws when the list has no company whose Id matches
            // InfoGlobali.IdAziendaCorrente.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            SommaAcconto = false;
            swCalcolo= false;
            swEsonero= false;
            // Minimum advance scaled back by the percentage and rounded to two decimals: with a
            // minimum of 100 and a percentage of 80 this gives 100 * 100 / 80 = 125.00.
            ImportoBaseAcconto = ((decimal)(DgContabilita.ImportoMinimoAccontoIva * 100 / DgContabilita.PercentualeAccontoIva)).Arrotonda(2);
            ImpostaAzienda();
            CancellaCommand = new DelegateCommand(o => CancellaAcconto(), o => AbilitaCancellaAccontoCommand());
            AggiornaCommand = new DelegateCommand(o => AggiornaAcconto(), o => AbilitaAggiornAccontoCommand());
        }
        /// <summary>
        /// Cancelling requires a company, an activity, this year's data and a stored tribute with a
        /// nonzero Id; otherwise the command stays disabled.
        /// </summary>
        private bool AbilitaCancellaAccontoCommand()
        {
            bool b = true;
            if (AziendaCorrente == null || AttivitaCorrente == null || AttivitaDatiAnnuali == null)
                b = false;

            if (TributoAcconto == null || TributoAcconto.Id == 0)
                b = false;

            return b;
        }
        /// <summary>
        /// Writing is allowed only when the checks passed (swEsonero) and the computed advance is
        /// nonzero.
        /// </summary>
        private bool AbilitaAggiornAccontoCommand()
        {
            bool b = swEsonero;
            if (ImportoAcconto == 0.00M)
                b = false;
            return b;
        }
        /// <summary>
        /// LeggiAttivita must run first, because it sets AttivitaCorrente and EsercizioAcconto,
        /// which LeggiValoriEsercizio reads.
        /// </summary>
        public void ImpostaAzienda()
        {
            LeggiAttivita();
            LeggiValoriEsercizio();
            if (UCAI != null)
            UCAI.txtEsercizio.Focus();
        }
        /// <summary>
        /// A null or zero current year on the company falls back to the calendar year of the system
        /// clock.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero() == true)
               return DateTime.Now.Year;
            else
                return (int)AziendaCorrente.EsercizioCorrente;
        }
        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita();

            // An empty activity list leaves AttivitaCorrente null.
            AttivitaCorrente = ListaAttivita.FirstOrDefault();
            EsercizioAcconto = CalcoloEsercizio();


        }
        internal void LeggiValoriEsercizio()
        {
            // Must run first, so that AttivitaDatiAnnuali and AttivitaDatiAnnualiAP hold instances
            // before their periodicity is read below.
            ControlloDatiEsercizio();

            ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>();
            // Loads the settlements of the year before, using last year's periodicity and its
            // quarterly payment flag.
            ListaLiquidazioniIva = LiquidazioneIva.GetLiquidazioneIva((int)(EsercizioAcconto - 1), AttivitaDatiAnnualiAP.PeriodicitaIva, AttivitaDatiAnnualiAP.VersamentoIVTrimestre);

            // When the list has no entry with Mese 13, an empty Liquidazioneiva takes its place,
            // so the reads below never hit null.
            Liquidazioneiva l = ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 13);
            if (l != null)
                AccontoAP = ListaLiquidazioniIva.First(x => x.Mese == 13).AccontoVersato;
            else
                l = new Liquidazioneiva();
            // Last year's final amount is the amount due minus interest; when that is zero and the
            // result is negative, the negative result is used instead.
            FinaleAP = FunzioniNumeriche.ToDecimal(l.ImportoDaVersare)
             - FunzioniNumeriche.ToDecimal(l.InteressiLiquidazione);
            if (FinaleAP == 0.00M && FunzioniNumeriche.ToDecimal(l.RisultatoLiquidazione) < 0.00M)
                FinaleAP = FunzioniNumeriche.ToDecimal(l.RisultatoLiquidazione);

            // First throws InvalidOperationException when the list has no Mese 12 entry.
            CreditoAP = FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 12).RisultatoLiquidazione);

            if (SommaAcconto == true)
                CreditoAP += AccontoAP;
            if (CreditoAP >= 0.00M)
                CreditoAP = 0.00M;


            // Each month's net amount is its amount due minus interest, and stays 0 when that
            // month is absent.
            OttobreAP = 0.00M;
            NovembreAP = 0.00M;
            DicembreAP = 0.00M;
            if (ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 10) != null)
                OttobreAP = FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 10).ImportoDaVersare)
             - FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 10).InteressiLiquidazione);
            if (ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 11) != null)
                NovembreAP = FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 11).ImportoDaVersare)
            - FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 11).InteressiLiquidazione);
            if (ListaLiquidazioniIva.FirstOrDefault(x => x.Mese == 12) != null)
                DicembreAP = FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 12).ImportoDaVersare)
             - FunzioniNumeriche.ToDecimal(ListaLiquidazioniIva.First(x => x.Mese == 12).InteressiLiquidazione);

            // After a monthly previous year, only the December amount is kept among the three.
            if (AttivitaDatiAnnualiAP.PeriodicitaIva == "M")
            {
                OttobreAP = 0.00M;
                NovembreAP = 0.00M;
            }

            // Cleared before the checks, so an advance that is not due shows zero and no tribute.
            ImportoBase = 0.00M;
            ImportoAcconto = 0.00M;
            TributoAcconto = null;
            swEsonero = CtrEsonero();
            if (swEsonero == true)
            {
                // Monthly in both years: the base is December's net amount, or AccontoAP alone
                // when December is zero.
                if (AttivitaDatiAnnuali.PeriodicitaIva == "M" && AttivitaDatiAnnuali.PeriodicitaIva == AttivitaDatiAnnualiAP.PeriodicitaIva)
                {
                    if (DicembreAP != 0.00M)
                    {
                        ImportoBase = (decimal)DicembreAP;
                        if (SommaAcconto == true)
                            ImportoBase += AccontoAP;
                    }
                    else
                        ImportoBase = AccontoAP;
                }
                // Quarterly in both years: December's amount is used only when it is nonzero and
                // the year's quarterly payment flag is set; otherwise last year's final amount is
                // used.
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T" && AttivitaDatiAnnuali.PeriodicitaIva == AttivitaDatiAnnualiAP.PeriodicitaIva)
                {
                    //Versamento ultimo trimestre 
                    if (DicembreAP != 0.00M && AttivitaDatiAnnuali.VersamentoIVTrimestre == true)
                        ImportoBase = (decimal)DicembreAP;
                    else
                        ImportoBase = (decimal)FinaleAP;
                    if (SommaAcconto == true)
                        ImportoBase += AccontoAP;
                }
                // Monthly now but quarterly last year: the last quarter is spread over three
                // months, so 1000 gives 333.33.
                if (AttivitaDatiAnnuali.PeriodicitaIva == "M" && AttivitaDatiAnnualiAP.PeriodicitaIva == "T")
                {
                    ImportoBase = (DicembreAP / 3).Arrotonda(2);
                    if (SommaAcconto == true)
                        ImportoBase += AccontoAP;

                }
                // Quarterly now but monthly last year: the base is the sum of the October,
                // November and December net amounts held in these properties.
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T" && AttivitaDatiAnnualiAP.PeriodicitaIva == "M")
                {
                    ImportoBase = ((decimal)(OttobreAP + NovembreAP + DicembreAP));
                    if (SommaAcconto == true)
                        ImportoBase += AccontoAP;
                }

                CalcoloAcconto();
                // Assigns the backing field, so no PropertyChanged is raised for CodiceTributo;
                // the code is 6035 when the current periodicity is T and 6013 otherwise.
                codicetributo = "6013";
                if (AttivitaDatiAnnuali.PeriodicitaIva == "T")
                {
                    codicetributo = "6035";
                }

                // The lookup key is year, amount and code, so a different computed amount finds no
                // stored tribute.
                TributoAcconto = provider.LeggiTributo(EsercizioAcconto, ImportoAcconto, codicetributo);
            }
        }

        /// <summary>
        /// The advance is the base times the percentage over 100, rounded to two decimals: a base
        /// of 1000 at 88 gives 880.00.
        /// </summary>
        public void CalcoloAcconto()
        {
            ImportoAcconto = 0.00M;
            swCalcolo = true;
            if (ImportoBase != 0.00M)
                ImportoAcconto = ((decimal)((ImportoBase * DgContabilita.PercentualeAccontoIva) / 100)).Arrotonda(2);

            // A nonzero advance below the minimum clears swEsonero, which disables
            // AggiornaCommand.
            if (ImportoAcconto != 0.00M && ImportoAcconto < DgContabilita.ImportoMinimoAccontoIva)
            {
                MessageBox.Show("Importo acconto inferiore a " + DgContabilita.ImportoMinimoAccontoIva, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
               swEsonero = false;
            }
            if (swEsonero == true)
                swCalcolo = true;
        }

        private void ControlloDatiEsercizio()
        {
            // Starts from empty instances, so a missing year leaves blank data rather than null.
            AttivitaDatiAnnualiAP = new Aziendeattivitadatiannuali();
            AttivitaDatiAnnuali = new Aziendeattivitadatiannuali();
            if (AttivitaCorrente.Id != 0)
            {
                // Each missing year only shows a message and moves focus to the year box; the
                // computation continues with the empty instance.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == (int?)(EsercizioAcconto - 1)).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile anno precedente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (UCAI != null)
                    UCAI.txtEsercizio.Focus();
                }
                else
                {
                    AttivitaDatiAnnualiAP = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == (int?)(EsercizioAcconto - 1));
                }
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == (int?)EsercizioAcconto).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (UCAI != null)
                    UCAI.txtEsercizio.Focus();
                }
                else
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == (int?)EsercizioAcconto);
                }

            }
            else
            {
                // An activity with Id 0 takes this year's data from the lowest-coded real
                // activity; First throws when there is no such activity or no matching year.
                AttivitaDatiAnnuali = ListaAttivita.Where(x => x.Id != 0).OrderBy(o => o.Codice).First().ListaEsercizi.First(a => a.Anno == EsercizioAcconto);
            }
           


            // Any periodicity other than M or T leaves DataFineAttivita at its previous value.
            if (AttivitaDatiAnnualiAP.PeriodicitaIva == "M")
                DataFineAttivita = new DateTime((int)EsercizioAcconto, 11, 30);
            if (AttivitaDatiAnnualiAP.PeriodicitaIva == "T")
                DataFineAttivita = new DateTime((int)EsercizioAcconto, 9, 30);

        }

        /// <summary>
        /// Returns true only when the advance is due. Every failed check shows bridator own message, so
        /// the user can see several reasons at once.
        /// </summary>
        public bool CtrEsonero()
        {
            bool b = true;
            // A company counts as ceased only when its end date is set and falls before the cutoff
            // date.
            if (AziendaCorrente.DataFineAttivita < DataFineAttivita && FunzioniNumeriche.IsNullOrZero(AziendaCorrente.DataFineAttivita) != true)
            {
                MessageBox.Show("Azienda cessata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                b = false;
            }
            if (AziendaCorrente.DataInizioAttivita != null && ((DateTime)AziendaCorrente.DataInizioAttivita).Year == EsercizioAcconto)
            {
                MessageBox.Show("Inizio attività anno corrente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                b = false;
            }
            if (CreditoAP < 0.00M)
            {
                MessageBox.Show("Credito imposta anno precedente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                b = false;
            }
            // A zero or negative debt skips this check; with a threshold of 125, a December amount
            // of 100 plus no advance fails it.
            if (DicembreAP + AccontoAP > 0.00M && (DicembreAP + AccontoAP) < ImportoBaseAcconto)
            {
                MessageBox.Show("Debito anno precedente inferiore a " + ImportoBaseAcconto, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                b = false;
            }
            if (AttivitaDatiAnnuali.PeriodicitaIva == "A")
            {
                MessageBox.Show("Periodicità IVA annuale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                b = false;
            }

            return b;
        }

        /// <summary>
        /// The default button is No; the delete uses the same year, amount and code key that
        /// LeggiTributo uses.
        /// </summary>
        public void CancellaAcconto()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                provider.CancellaTributo(EsercizioAcconto, ImportoAcconto, codicetributo);
                // Clearing the tribute disables CancellaCommand until another tribute is read.
                TributoAcconto = null;
                MessageBox.Show("Cancellazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
             
        }
        public void AggiornaAcconto()
        { 
            provider.ScriviTributo(EsercizioAcconto, ImportoAcconto, codicetributo);
            // Reads the tribute back after writing, so TributoAcconto holds the stored record and
            // CancellaCommand becomes available.
            TributoAcconto = provider.LeggiTributo(EsercizioAcconto, ImportoAcconto, codicetributo);
            MessageBox.Show("Aggiornamento tributi effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

        }

        #region Metodi PropertyChanged
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

    }

}
