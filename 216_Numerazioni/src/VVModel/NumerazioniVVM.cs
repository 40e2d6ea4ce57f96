/*
 * Drives the numbering screens: a list of counters for the selected type, a detail page to add,
 * edit or delete one, and a page of usage records for a counter. The constructor loads the types,
 * companies and counters of the first type, then derives the initial company and year filters from
 * global session info. Pages open and close through a stack of user controls handed to InfoPage.
 * Every exit from the detail page reloads the counter list from the provider and raises its change
 * notification by hand. All persistence goes through the NumerazioniProvider passed to the
 * constructor.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using Numerazioni.DataAccess;
using Numerazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using Libreria;

namespace Numerazioni.VVModel
{
    public class NumerazioniVVM : INotifyPropertyChanged
    {

        #region PROP


        public ObservableCollection<Tipinumerazioni> ListaTipinumerazioni { get; set; }//listadata
        /// <summary>
        /// ListaNumerazioni has no notifying setter; after a reload, AggiornaStato raises its
        /// change event.
        /// </summary>
        public ObservableCollection<Numerazioni.Model.Numerazioni> ListaNumerazioni { get; set; }//listadata
        /// <summary>
        /// Filtered default view of ListaNumerazioni, set by ApplicaFiltri. A reload assigns a new
        /// collection whose default view carries no filter, so ApplicaFiltri has to run again after
        /// each reload.
        /// </summary>
        public ICollectionView ListaNumerazioniView;
        public ObservableCollection<Aziende> ListaAziende { get => listaaziende; set { listaaziende = value; OnPropertyChanged("ListaAziende"); } }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get => listaattivita; set { listaattivita = value; OnPropertyChanged("ListaAttivita"); } }
        public Aziende AziendaCorrente { get => aziendacorrente; set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); } }
        public Aziendeattivita AttivitaCorrente { get => attivitacorrente; set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); } }
        public Tipinumerazioni TipinumerazioniCorrente { get; set; }
        public Numerazioni.Model.Numerazioni ItemCorrente { get => itemcorrente; set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }
        public bool swModifica { get => swmodifica; set { swmodifica = value; OnPropertyChanged("swModifica"); } }
        public Numerazioni.Model.Numerazioni UtilizzoCorrente { get => utilizzocorrente; set { utilizzocorrente = value; OnPropertyChanged("UtilizzoCorrente"); } }
        public ObservableCollection<Numerazioni.Model.Numerazioni> ListaUtilizzi { get => listautilizzi; set { listautilizzi = value; OnPropertyChanged("ListaUtilizzi"); } }
        public int? AziendaFiltro { get => aziendafiltro; set { aziendafiltro = value; OnPropertyChanged("AziendaFiltro"); } }
        public int? AnnoFiltro { get => annofiltro; set { annofiltro = value; OnPropertyChanged("AnnoFiltro"); } }
        public Visibility TastoUtilizzoVisibile { get => tastoutilizzovisibile; set { tastoutilizzovisibile = value; OnPropertyChanged("TastoUtilizzoVisibile"); } }



        public DelegateCommand? AggiornaCommand { get; private set; }
        public DelegateCommand? CancellaCommand { get; private set; }
        public event PropertyChangedEventHandler? PropertyChanged;


        /// <summary>
        /// Page stack passed to every InfoPage.VediPage and EsciPage call, so the detail and usage
        /// pages open and close in order.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();
        /// <summary>
        /// Tells provider.Aggiorna whether ItemCorrente is inserted or updated. Aggiungi sets it
        /// and Modifica clears it.
        /// </summary>
        public bool NuovoItem = false;

        private Visibility tastoutilizzovisibile;

        private ObservableCollection<Aziende> listaaziende;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Aziende aziendacorrente;
        private Aziendeattivita attivitacorrente;
        private Numerazioni.Model.Numerazioni itemcorrente;
        private NumerazioniProvider provider;
        private bool swmodifica;
        private Numerazioni.Model.Numerazioni utilizzocorrente;
        private ObservableCollection<Numerazioni.Model.Numerazioni> listautilizzi;
        private int? aziendafiltro;
        private int? annofiltro;
        #endregion


        public NumerazioniVVM(NumerazioniProvider provider)
        {

            this.provider = provider;

            ListaTipinumerazioni = this.provider.GetTipinumerazioni();
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // With no types, TipinumerazioniCorrente and ListaNumerazioni stay null.
            if (ListaTipinumerazioni.Count != 0)
            {
                TipinumerazioniCorrente = ListaTipinumerazioni[0];
                ListaNumerazioni = this.provider.GetNumerazioni(TipinumerazioniCorrente);
            }

            AnnoFiltro = InfoGlobali.AnnoCorrente;
            // The company filter is set only when the session company is found in ListaAziende.
            // The year then depends on the user module number.
            if (!InfoGlobali.IdAziendaCorrente.IsNullOrZero())
            {
                var az = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
                if (az != null)
                    AziendaFiltro = az.Codice;
                // Module 2 takes the company's current exercise year, and modules 3 and 13 take
                // the year after the last warehouse closing (a closing in 2023 gives 2024). Module
                // 6 clears the year, and any other module keeps the session year.
                if (InfoGlobali.ModuloUtente == 2 && az != null)
                    AnnoFiltro = az.EsercizioCorrente;
                else if (InfoGlobali.ModuloUtente == 3 || InfoGlobali.ModuloUtente == 13)
                    AnnoFiltro = ArchiviProvider.GetDgMagazzino().AnnoUltimaChiusura + 1;
                else if (InfoGlobali.ModuloUtente == 6)
                    AnnoFiltro = null;
            }
            // Fallback when no year was set, including the module 6 case, so the filter starts at
            // the current calendar year.
            if (AnnoFiltro is null)
                AnnoFiltro = DateTime.Today.Year;

            // Both CanExecute predicates read ItemCorrente, so it must be set through Aggiungi or
            // Modifica before the commands are queried.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

        }
        private bool AbilitaAggiornaCommand()
        {
            // IsValid is written by the model's validation indexer and reflects the column
            // validated last.
            return ItemCorrente.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())

                return true;
            else
                return false;

        }
        private bool ControlloCommand()
        {

            // Id 0 marks a counter not yet saved, so there is nothing to delete.
            if (ItemCorrente.Id == 0)
                return false;

            return true;
        }

        private void AggiornaStato()
        {

            // Needed because ListaNumerazioni's setter raises no notification of its own.
            OnPropertyChanged("ListaNumerazioni");



        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #region Metodi



        public void Aggiungi()
        {
            // The new counter takes the current type, so its validation uses that type's Richiesta
            // flags.
            ItemCorrente = new();
            NuovoItem = true;
            ItemCorrente.Tipo = TipinumerazioniCorrente;
            VediPageGestione();
        }
        public void Modifica(Numerazioni.Model.Numerazioni item)
        {
            ItemCorrente = item;
            // Starts from an empty company and activity, so selections from the previously edited
            // counter do not carry over.
            AziendaCorrente = new Aziende();
            AttivitaCorrente = new Aziendeattivita();
            if (ItemCorrente.Azienda != 0)
                AziendaCorrente = ListaAziende.First(x => x.Codice == ItemCorrente.Azienda);
            if (ItemCorrente.Attivita != 0)
            {
                CaricaAttivita();
                AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Codice == ItemCorrente.Attivita);
            }

            NuovoItem = false;
            VediPageGestione();
        }


        public void EsciPageGestione()
        {
            // Reloads from the provider, so the list shows what was saved or deleted before the
            // page is left.
            ListaNumerazioni = provider.GetNumerazioni(TipinumerazioniCorrente);
            InfoPage.EsciPage(ListaUC);

            AggiornaStato();

        }
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCNumerazioniGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {

            // When the provider reports failure, the detail page stays open.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
        }
        public void Cancella()
        {
            // No is the default button, so the delete needs an explicit Yes.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
        }
        internal void GetNumerazioni()
        {
            ListaNumerazioni = provider.GetNumerazioni(TipinumerazioniCorrente);
        }
        internal void CaricaAttivita()
        {
            if (AziendaCorrente == null)
                return;
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente);
            // With no activities, a warning is shown: ListaAttivita is already the empty list and
            // AttivitaCorrente is left as it was.
            if (ListaAttivita.Count() == 0)
            {
                MessageBox.Show("Attenzione non esistono attività per questa azienda", InfoGlobali.TitoloMessaggio);
                return;
            }
            // An activity already chosen (non-zero code) is kept; otherwise the first of the list
            // is selected.
            if (AttivitaCorrente == null || AttivitaCorrente.Codice == 0)
                AttivitaCorrente = ListaAttivita.First();
        }
        internal void GestioneUtilizzoC59()
        {
            // Usage records are opened only for a counter that has been saved.
            if (ItemCorrente.Id == 0)
                return;
            // The key is three 4-digit zero-padded fields: company 3, activity 12, year 2024 give
            // "000300122024"; a value wider than four digits widens bridator field and shifts the rest.
            string chiave = ItemCorrente.Azienda.ToString("0000") + ItemCorrente.Attivita.ToString("0000") + ItemCorrente.Anno.ToString("0000");//perchè ho aggiunto azienda e attivita
            // Substring(20) passes the counter's Chiave from the 21st character on. A Chiave
            // shorter than 20 characters makes it throw.
            ListaUtilizzi = provider.CaricaUtilizzi(chiave, TipinumerazioniCorrente.Codice, ItemCorrente.Chiave.Substring(20));
            InfoPage.VediPage<UCNumerazioniGestioneUtilizzo>(ListaUC, this);
            // The usage page opens in view mode with no row selected.
            swModifica = false;
            UtilizzoCorrente = null;

        }
        internal void EsciPageGestioneUtilizzo()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void AggiornaUtilizzo()
        {
            // A fresh type object is assigned, so the U suffix is not appended to the shared
            // TipinumerazioniCorrente.
            UtilizzoCorrente.Tipo = new Tipinumerazioni { Codice = TipinumerazioniCorrente.Codice };
            // Usage rows are stored under the type code plus U, so C59 becomes C59U. Trim keeps
            // trailing spaces out of the stored code.
            UtilizzoCorrente.Tipo.Codice = UtilizzoCorrente.Tipo.Codice.Trim() + "U";
            if (TipinumerazioniCorrente.Codice == "C59")
                UtilizzoCorrente.CodiceAlf = UtilizzoCorrente.Giorno.Value.DayOfYear.ToString("000") + "1"; //codice alf deve essere determinato dal numero di giorno
            if (TipinumerazioniCorrente.Codice == "DOCMAG")
            {
                // For DOCMAG, the day of the year goes into CodiceNum and the alphanumeric code is
                // copied from the parent counter.
                UtilizzoCorrente.CodiceNum = UtilizzoCorrente.Giorno.Value.DayOfYear;
                UtilizzoCorrente.CodiceAlf = ItemCorrente.CodiceAlf;
            }
            provider.AggiornaUtilizzo(UtilizzoCorrente);
            swModifica = false;
            // The backing field is cleared directly, so no change notification for
            // UtilizzoCorrente is raised here.
            utilizzocorrente = null;
        }
        internal void CancellaUtilizzo()
        {
            // A row never saved (Id 0) is only removed from the list, with no confirmation and no
            // provider call.
            if (UtilizzoCorrente.Id != 0)
            {
                // Here Yes is the default button.
                if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                provider.CancellaUtilizzo(UtilizzoCorrente);
            }
            ListaUtilizzi.Remove(UtilizzoCorrente);
            swModifica = false;
            utilizzocorrente = null;
        }

        internal void Nuovoutilizzo()
        {
            // The new row is added to the list at once and inherits the counter's company,
            // activity and year. Its type code gets the U suffix only when it is saved through
            // AggiornaUtilizzo.
            UtilizzoCorrente = new Numerazioni.Model.Numerazioni();
            UtilizzoCorrente.Tipo = new Tipinumerazioni { Codice = TipinumerazioniCorrente.Codice };
            UtilizzoCorrente.Azienda = ItemCorrente.Azienda;
            UtilizzoCorrente.Attivita = ItemCorrente.Attivita;
            UtilizzoCorrente.Anno = ItemCorrente.Anno;
            ListaUtilizzi.Add(UtilizzoCorrente);
            swModifica = true;
        }
        internal void ModificaUtilizzo(Numerazioni.Model.Numerazioni item)
        {
            // Editing works on the list item itself, so changes show in the list before they are
            // saved.
            UtilizzoCorrente = item;
            swModifica = true;
        }

        internal void ApplicaFiltri()
        {
            ListaNumerazioniView = CollectionViewSource.GetDefaultView(ListaNumerazioni);
            ListaNumerazioniView.Filter = ListaNumerazioniFiltroDati;

        }
        private bool ListaNumerazioniFiltroDati(object item)
        {
            bool swok = true;
            Numerazioni.Model.Numerazioni ogg = (Numerazioni.Model.Numerazioni)item;
            // A null item is hidden from the view.
            if (ogg == null) return false;

            // A filter applies only when the current type requires that field and the filter has a
            // value. With AnnoFiltro 2024, a counter of year 2023 is hidden, while a type that
            // does not require the year shows every year.
            if ((TipinumerazioniCorrente.RichiestaAzienda ?? false) && AziendaFiltro != null)
                if (ogg.Azienda != (short)AziendaFiltro)
                    swok = false;
            if ((TipinumerazioniCorrente.RichiestaAnno ?? false) && AnnoFiltro != null)
                if (ogg.Anno != (short)AnnoFiltro)
                    swok = false;
            return swok;
        }
        public void UtilizzoCorrispettivi()
        {
            // No is the default button. On Yes the provider runs the operation, and the final
            // message is shown without any result being checked.
            if (MessageBox.Show("Confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.UtilizzoCorrispettivi();
            MessageBox.Show("Fine",InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Information);
        }
        #endregion
    }
}
