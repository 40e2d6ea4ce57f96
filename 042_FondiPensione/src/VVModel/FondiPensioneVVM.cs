/*
 * View model shared by the fund list, fund editor and profile editor controls, which all receive
 * this one instance. ItemCorrente holds the fund being edited and ProfiloCorrente the profile;
 * Aggiungi, Modifica, AggiungiProfilo and ModificaProfilo set them and then show an editor through
 * InfoPage.VediPage on ListaUC, while the exit methods hand ListaUC to InfoPage.EsciPage. Saves
 * and deletes go through FondiPensioneProvider and are exposed as DelegateCommands whose enable
 * checks read the current fund or profile. COVIP descriptions are looked up in ListaCodiciCovip,
 * loaded once at construction.
 */
using Controlli.Command;
using FondiPensione.DataAccess;
using FondiPensione.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore.Infrastructure;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace FondiPensione.VVModel
{
    public class FondiPensioneVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack passed to InfoPage; Page1 creates it and pushes the list control, so it
        /// must be set before any editor is opened.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        Model.FondiPensione itemcorrente;
        FondiPensioneProfili profilocorrente;
        string descrizionecovip;
        string stringaVaiA;
        FondiPensioneProvider provider;
        ObservableCollection<Tabelle> listaCodici;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand AggiornaProfiloCommand { get; private set; }
        public DelegateCommand CancellaProfiloCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;
        public Model.FondiPensione ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        public FondiPensioneProfili ProfiloCorrente
        {
            get { return profilocorrente; }
            set
            {
                profilocorrente = value;
                OnPropertyChanged("ProfiloCorrente");
            }
        }

        public string DescrizioneCovip
        {
            get { return descrizionecovip; }
            set
            {
                descrizionecovip = value;
                OnPropertyChanged("DescrizioneCovip");
            }
        }

        public string StringaVaiA
        {
            get { return stringaVaiA; }
            set
            {
                stringaVaiA = value;
                OnPropertyChanged("StringaVaiA");
            }
        }

        /// <summary>
        /// This setter raises no PropertyChanged, so after a reload AggiornaStato has to announce
        /// the change.
        /// </summary>
        public ObservableCollection<Model.FondiPensione> ListaFondiPensione { get; private set; }
        public ObservableCollection<Tabelle> ListaTipiVersamento { get; set; }
        /// <summary>
        /// Loaded once, ordered by Id with ValoreNullo.SiValoreNullo; LeggiDescrizioneCovip
        /// searches it, while the search dialog fills ListaCodici separately.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCodiciCovip { get; set; }
        public ObservableCollection<Tabelle> ListaBasiCalcolo { get; set; }
        public ObservableCollection<Tabelle> ListaCodici
        {
            get { return listaCodici; }
            set
            {
                listaCodici = value;
                OnPropertyChanged("ListaCodici");
            }
        }


        // Constructor
        public FondiPensioneVVM(FondiPensioneProvider provider)
        {
            this.provider = provider;
            ListaTipiVersamento = new ObservableCollection<Tabelle>();
            // A blank Tabelle heads both fixed lists as their first choice.
            ListaTipiVersamento.Add(new Tabelle());
            ListaTipiVersamento.Add(new Tabelle { Codice = "A", Descrizione = "ANNUALE" });
            ListaTipiVersamento.Add(new Tabelle { Codice = "T", Descrizione = "TRIMESTRALE" });
            ListaTipiVersamento.Add(new Tabelle { Codice = "B", Descrizione = "BIMESTRALE" });
            ListaTipiVersamento.Add(new Tabelle { Codice = "M", Descrizione = "MENSILE" });

            ListaBasiCalcolo = new ObservableCollection<Tabelle>();
            ListaBasiCalcolo.Add(new Tabelle());
            ListaBasiCalcolo.Add(new Tabelle { Codice = "1", Descrizione = "MINIMI TABELLARI" });
            ListaBasiCalcolo.Add(new Tabelle { Codice = "2", Descrizione = "IMPONIBILE SOCIALE" });
            ListaBasiCalcolo.Add(new Tabelle { Codice = "3", Descrizione = "IMPONIBILE TFR" });
            ListaCodiciCovip = GestoreTabelle.GetTabelle(29, OrdineTabelle.Id, ValoreNullo.SiValoreNullo);

            // Loaded here and reloaded only in EsciPageGestione.
            ListaFondiPensione = this.provider.GetFondiPensione();
            // The enable checks read ItemCorrente or ProfiloCorrente, which Aggiungi, Modifica and
            // the profile methods set before an editor is shown.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());

            AggiornaProfiloCommand = new DelegateCommand(o => AggiornaProfilo(), o => AbilitaAggiornaProfiloCommand());
            CancellaProfiloCommand = new DelegateCommand(o => CancellaProfilo(), o => AbilitaCancellaProfiloCommand());
        }

        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            else return false;
        }
        private bool ControlloCommand()
        {
            // A new fund has Id 0, so delete stays disabled until the fund has an Id.
            if (ItemCorrente.Id == 0) return false;
            else return true;
        }

        private void AggiornaStato()
        {
            OnPropertyChanged("ListaFondiPensione");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Passed to provider.Aggiorna with the fund; true after Aggiungi or the editor's new
        /// button, false after Modifica.
        /// </summary>
        public bool NuovoItem = false;

        public void Aggiungi()
        {
            ItemCorrente = new Model.FondiPensione();
            NuovoItem = true;
            VediPageGestione();
        }

        public void Modifica(Model.FondiPensione item)
        {
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
            DescrizioneCovip = null;
            // The code is padded to four digits before lookup, so CodiceCovip 7 is searched as
            // "0007"; with no code or no match the description stays null.
            if (ItemCorrente.CodiceCovip.HasValue) DescrizioneCovip = LeggiDescrizioneCovip(ItemCorrente.CodiceCovip)?.ToString();
        }

        public void EsciPageGestione()
        {
            // Reloads the list before leaving the editor, so rows show the saved changes.
            ListaFondiPensione = provider.GetFondiPensione();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCFondiPensioneGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {

            // When the provider reports failure the editor stays open with its data.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem)) return;
            EsciPageGestione();
            AggiornaStato();
        }

        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Profiles are deleted one by one before the fund itself; if the fund delete then
            // fails, the editor stays open.
            foreach (FondiPensioneProfili profilo in ItemCorrente.Profili)
            {
                provider.CancellaProfilo(profilo);
            }
            if (!provider.Cancella(ItemCorrente)) return;
            EsciPageGestione();
            AggiornaStato();
        }

        internal void AggiungiProfilo()
        {
            ProfiloCorrente = new FondiPensioneProfili();
            VediPageGestioneProfilo();
        }

        public void VediPageGestioneProfilo()
        {
            InfoPage.VediPage<UCFondiPensioneGestioneProfilo>(ListaUC, this);
        }

        public void EsciPageGestioneProfilo()
        {
            InfoPage.EsciPage(ListaUC);
        }

        private bool AbilitaAggiornaProfiloCommand()
        {
            // Saving a profile is enabled on the profile's validity (its percentages and bases).
            return ProfiloCorrente.IsValid;
        }

        private bool AbilitaCancellaProfiloCommand()
        {
            if (ControlloProfiloCommand()) return true;
            else return false;
        }
        private bool ControlloProfiloCommand()
        {
            if (ProfiloCorrente.Id == 0) return false;
            else return true;
        }

        public void AggiornaProfilo()
        {
            // After a save the fund's profiles are requested again through provider.GetProfili
            // before returning to the fund editor.
            if (!provider.AggiornaProfilo(ItemCorrente, ProfiloCorrente)) return;
            provider.GetProfili(ItemCorrente);
            EsciPageGestioneProfilo();
        }

        public void CancellaProfilo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaProfilo(ProfiloCorrente)) return;
            provider.GetProfili(ItemCorrente);
            EsciPageGestioneProfilo();
        }

        internal void ModificaProfilo(FondiPensioneProfili item)
        {
            // Edits go to the object returned by Clone, not to the row selected in the list, until
            // AggiornaProfilo saves it.
            ProfiloCorrente = (FondiPensioneProfili)item.Clone();
            VediPageGestioneProfilo();
        }
        internal object LeggiDescrizioneCovip(int? codice)
        {
            if (!codice.HasValue) return null;
            // Format "0000" pads to four digits, so 12 is searched as "0012".
            string codicecovip = codice.Value.ToString("0000");
            return LeggiDescrizioneCovip(codicecovip);
        }
        internal object LeggiDescrizioneCovip(string codicecovip)
        {
            // Exact, case-sensitive match on Codice; null when nothing matches.
            var fondo = ListaCodiciCovip.FirstOrDefault(x => x.Codice == codicecovip);
            if (fondo == null) return null;
            return fondo.Descrizione;
        }
    }
}
