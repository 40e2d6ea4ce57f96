/*
 * Drives the union screens: the list control and both edit controls share this one instance, which
 * holds the union and profile being edited, the lookup lists for the forms and four commands whose
 * can-execute checks read ItemCorrente and ProfiloCorrente. Navigation goes through ListaUC, which
 * Page1 creates and seeds with the list control before any Vedi or Esci call; Libreria.InfoPage
 * receives that stack to show an edit control or go back. Saving and deleting call the provider
 * first and leave the form only when it returns true, so a failed call keeps the user on the form.
 */
using GestioneAnagrafica;
using Libreria.GestioneTabelle;
using Sindacati.DataAccess;
using Sindacati.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;


using Comuni = GestioneAnagrafica.Model.Comuni;

namespace Sindacati.VVModel
{
    public class SindacatiVVM : INotifyPropertyChanged
    {       

        /// <summary>
        /// Navigation stack of controls shown in the page; every Vedi and Esci method passes it to
        /// Libreria.InfoPage.
        /// </summary>
        public System.Collections.Generic.Stack<System.Windows.Controls.UserControl> ListaUC;

        private Model.Sindacati itemcorrente;
        private Model.SindacatiProfili profilocorrente;
        private string descrizionecomune;

        public Controlli.Command.DelegateCommand AggiornaCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaProfiloCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaProfiloCommand { get; private set; }

        private SindacatiProvider provider { get; set; }

        public event PropertyChangedEventHandler PropertyChanged;

        public Model.Sindacati ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged(nameof(ItemCorrente));
            }
        }

        public Model.SindacatiProfili ProfiloCorrente
        {
            get { return profilocorrente; }
            set
            {
                profilocorrente = value;
                OnPropertyChanged(nameof(ProfiloCorrente));
            }
        }

        public string DescrizioneComune
        {
            get { return descrizionecomune; }
            set
            {
                descrizionecomune = value;
                OnPropertyChanged(nameof(DescrizioneComune));
            }
        }

        /// <summary>
        /// Reassigned by EsciPageGestione with a fresh provider.GetSindacati result; this
        /// auto-property raises no event, so AggiornaStato announces the change.
        /// </summary>
        public ObservableCollection<Model.Sindacati> ListaSindacati { get; private set; }
        public ObservableCollection<Tabelle> ListaTipiCalcolo { get; set; }
        public ObservableCollection<Tabelle> ListaSindacatiUniemens { get; set; }
        public ObservableCollection<Tabelle> ListaSindacatiUniemensRS { get; set; }
        public ObservableCollection<Comuni> ListaComuni { get; set; }

        /// <summary>
        /// Passed to provider.Aggiorna: true when ItemCorrente was created by Aggiungi or the
        /// form's Nuovo button, false when it came from Modifica.
        /// </summary>
        public bool NuovoItem = false;

        public SindacatiVVM(SindacatiProvider provider)
        {
            this.provider = provider;

            ListaTipiCalcolo = new ObservableCollection<Tabelle>();

            // Codes are the strings "0" to "12", while SindacatiProfili.TipoCalcolo is an int
            // starting at 0.
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "0", Descrizione = "IMPORTO" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "1", Descrizione = "% NETTO" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "2", Descrizione = "% LORDO" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "3", Descrizione = "% IMPONIBILE SOCIALE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "4", Descrizione = "% IMPONIBILE FISCALE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "5", Descrizione = "% IMPONIBILE CASSA EDILE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "6", Descrizione = "% 6° REGISTRO SUPPLEMENTARE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "7", Descrizione = "% PAGA BASE+CONTINGENZA X GG.RETRIB." });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "8", Descrizione = "% PAGA BASE+CONTINGENZA" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "9", Descrizione = "% PAGA BASE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "10", Descrizione = "IMPORTO PER GIORNATE LAVORATE" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "11", Descrizione = "% ELEMENTI ASSOGGETTATI" });
            ListaTipiCalcolo.Add(new Tabelle() { Codice = "12", Descrizione = "% PAGA BASE+CONTINGENZA+SCATTI" });

            ListaSindacati = this.provider.GetSindacati();

            AggiornaCommand = new Controlli.Command.DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new Controlli.Command.DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            AggiornaProfiloCommand = new Controlli.Command.DelegateCommand(o => AggiornaProfilo(), o => AbilitaAggiornaProfiloCommand());
            CancellaProfiloCommand = new Controlli.Command.DelegateCommand(o => CancellaProfilo(), o => AbilitaCancellaProfiloCommand());

            // Both lookup lists come from GestoreTabelle, sorted by description.
            ListaSindacatiUniemens = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(84, OrdineTabelle.Descrizione);
            ListaSindacatiUniemensRS = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(131, OrdineTabelle.Descrizione);

            ListaComuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
        }

        /// <summary>
        /// Needs a current union: it reads the IsValid flag left by the Sindacati indexer at the
        /// latest binding check.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;

            return false;
        }

        private bool ControlloCommand()
        {
            // Id 0 marks a union not yet saved, so it cannot be deleted.
            if (ItemCorrente.Id == 0)
                return false;

            return true;
        }

        private void AggiornaStato()
        {
            OnPropertyChanged(nameof(ListaSindacati));
        }

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiungi()
        {
            ItemCorrente = new Model.Sindacati();
            NuovoItem = true;
            VediPageGestione();
        }

        public void Modifica(Model.Sindacati item)
        {
            // The selected list object itself is edited, not a copy; the list is fetched again
            // from the provider when the form closes.
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
            // Fills DescrizioneComune from the union's CodiceComune through
            // Varie.DescrizioneComune.
            DescrizioneComune = Varie.DescrizioneComune(ItemCorrente.CodiceComune);
        }

        public void EsciPageGestione()
        {
            ListaSindacati = provider.GetSindacati();
            Libreria.InfoPage.EsciPage(ListaUC);
        }
        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCSindacatiGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;

            // Leaving reassigns ListaSindacati, so AggiornaStato must come after it to announce
            // the new list.
            EsciPageGestione();
            AggiornaStato();
        }

        public void Cancella()
        {
            // The default button is No, so pressing Enter cancels the deletion.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Each profile of the union is deleted through the provider before the union itself.
            foreach (SindacatiProfili p in ItemCorrente.Profili)
            {
                provider.CancellaProfilo(p);
            }          

            if (!provider.Cancella(ItemCorrente))
                return;

            EsciPageGestione();
            AggiornaStato();
        }

        internal void AggiungiProfilo()
        {
            ProfiloCorrente = new SindacatiProfili();
            VediPageGestioneProfilo();
        }

        public void VediPageGestioneProfilo()
        {
            Libreria.InfoPage.VediPage<UCSindacatiGestioneProfilo>(ListaUC, this);
        }

        public void EsciPageGestioneProfilo()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
        }


        private bool AbilitaAggiornaProfiloCommand()
        {
            return ProfiloCorrente.IsValid;
        }

        private bool AbilitaCancellaProfiloCommand()
        {
            if (ControlloProfiloCommand())
                return true;

            return false;
        }

        private bool ControlloProfiloCommand()
        {
            // A profile with Id 0, such as one from AggiungiProfilo or the form's Nuovo button,
            // cannot be deleted.
            if (ProfiloCorrente.Id == 0)
                return false;

            return true;
        }

        public void AggiornaProfilo()
        {
            // Saves the profile against the current union; on false the profile form stays open.
            if (!provider.AggiornaProfilo(ItemCorrente, ProfiloCorrente))
                return;

            // Asks the provider for the profiles of ItemCorrente before returning to the union
            // form; the return value is not kept here.
            provider.GetProfili(ItemCorrente);
            EsciPageGestioneProfilo();
        }

        public void CancellaProfilo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!provider.CancellaProfilo(ProfiloCorrente))
                return;

            provider.GetProfili(ItemCorrente);
            EsciPageGestioneProfilo();
        }

        internal void ModificaProfilo(SindacatiProfili item)
        {
            // The form edits the object returned by Clone() rather than the selected row, unlike
            // Modifica, which edits the union row directly.
            ProfiloCorrente = (Model.SindacatiProfili)item.Clone();
            VediPageGestioneProfilo();
        }

    }
}
