/*
 * Manages the activities of the current company and the records that hang off each activity:
 * annual data, contracts, linked entities and the company's 770 data. Each section follows one
 * pattern. Carica* loads a list from the provider, keyed on the current parent's Id. Nuovo* builds
 * an unsaved record linked to its parent and opens its page through VediPage*. Aggiorna* checks
 * for duplicates against the loaded list, saves and leaves the page. Cancella* asks for
 * confirmation, deletes and exits the page, and each Can* method decides whether its command is
 * enabled. AziendaCorrente must be set before activities load, and AziendaAttivitaCorrente before
 * any child section loads. The Get* methods build fixed code/description lists for the pages'
 * selectors.
 */
using Aziende.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Data;
using Controlli;
using System.Windows;
using Libreria;
using Aziende;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;

namespace Aziende.VVModel
{
    public partial class AziendeVVM : ZENRELORModel
    {
        #region Attivita
        /// <summary>
        /// Loads the current company's activities, wraps them in a collection view and rebuilds the
        /// cash-criterion list; AziendaCorrente must be non-null or reading its Id throws.
        /// </summary>
        public void CaricaDatiAziendeAttivita()
        {
            this.LAziendeAttivita = provider.GetAziendeAttivita(this.AziendaCorrente.Id);
            // The list was just replaced, so the view obtained here is a different object from the
            // previous one and any filter must be attached again.
            this.LAziendeAttivitaView = CollectionViewSource.GetDefaultView(LAziendeAttivita);
            // With an empty or null FiltroAttivita no predicate is set, so the view shows every
            // activity.
            if (!string.IsNullOrEmpty(this.FiltroAttivita))
                this.LAziendeAttivitaView.Filter = this.LAziendeAttivitaViewFiltroDescrizione;


            // The list is recreated on every load with three entries, coded C, N and S.
            ListaCriteriCassa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCriteriCassa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Criterio Cassa" });
            ListaCriteriCassa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Criterio Cassa Allargata" });
            ListaCriteriCassa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Mese Corrente" });
        }

        /// <summary>
        /// Builds an unsaved activity for the current company. Codice is 1 when no list is loaded,
        /// otherwise the count plus one. For example, with three activities loaded it gets 4. In
        /// the default unchecked context the byte cast keeps only the low eight bits, so a count of
        /// 255 yields 0.
        /// </summary>
        private void NuovoAziendeAttivita()
        {
            AziendaAttivitaCorrente = new Aziendeattivita();
            AziendaAttivitaCorrente.Azienda = AziendaCorrente;
            AziendaAttivitaCorrente.Codice = 1;
            if (LAziendeAttivita != null)
                AziendaAttivitaCorrente.Codice = (byte)(LAziendeAttivita.Count() + 1);
            AziendaAttivitaCorrente.swAttivitaNoContabile = false;
            AziendaAttivitaCorrente.swAnft4 = false;
            AziendaAttivitaCorrente.swAnticipoInfortunio = false;
            AziendaAttivitaCorrente.swArrotondamento = false;
            AziendaAttivitaCorrente.swCalcoloRatei = false;
            // Sickness integration is the one flag a new activity starts with set to true.
            AziendaAttivitaCorrente.swIntegrazioneMalattia = true;
            AziendaAttivitaCorrente.swNoStStudioCedolino = false;
            // The page opens before StackPanelBoolProperty is cleared. Because Id is 0 here,
            // VediPageAziendeAttivita does not clone the new record.
            VediPageAziendeAttivita();
            StackPanelBoolProperty = false;
        }
        /// <summary>
        /// Opens the activity page. A persisted record is replaced by the object Clone returns, so
        /// edits made on the page land on that object and not on the instance held in
        /// LAziendeAttivita.
        /// </summary>
        public void VediPageAziendeAttivita()
        {
            if (AziendaAttivitaCorrente.Id != 0)
                AziendaAttivitaCorrente = AziendaAttivitaCorrente.Clone() as Aziendeattivita;
            InfoPage.VediPage<UCAziendeAttivita>(ListaUC, this);
            // Registers the Attivita panel with the value true the first time only; the existence
            // check keeps the key from being added twice on later visits.
            PannelloAttivo = "Attivita";
            if (!ExistsdUCPannello(PannelloAttivo))
                dctUCPannello.Add(PannelloAttivo, true);
        }
        /// <summary>
        /// Sets the panel flag, builds the Attivita panel through CreaPannelloAziende and clears
        /// the panel's active button.
        /// </summary>
        public void AttivaPannelloAttivita()
        {
            StackPanelBoolProperty = true;
            CreaPannelloAziende((AziendeVVM.TipoPannello.Attivita));
            Pannello.BottoneAttivo = "";
        }

        /// <summary>
        /// Saves the current activity, then reloads the flag recorded for the active panel. When
        /// the flag is false, Esci leaves the page; otherwise the page stays open after saving.
        /// </summary>
        private void AggiornaAziendeAttivita()
        {
            provider.AggiornaAziendaAttivita(AziendaAttivitaCorrente);
            StackPanelBoolProperty = ValoredUCPannello(PannelloAttivo);
            if (!StackPanelBoolProperty)
                Esci();
        }
        /// <summary>
        /// Saving is allowed when the activity has a description or a non-zero code. A new activity
        /// normally gets a code of 1 or more, so its save is enabled at once.
        /// </summary>
        private bool CanAggiornaAziendeAttivita()
        {
            if (AziendaAttivitaCorrente == null)
                return false;
            return (!string.IsNullOrEmpty(AziendaAttivitaCorrente.Descrizione) || AziendaAttivitaCorrente.Codice != 0);
        }
        /// <summary>
        /// Asks for confirmation with No as the default button and deletes only on Yes. The message
        /// warns that linked tables go with the activity. The page is closed afterwards without
        /// reloading the list here.
        /// </summary>
        private void CancellaAziendeAttivita()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'attività e di tutte le tabelle collegate?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No)==MessageBoxResult.No)
                return;
            provider.CancellaAziendaAttivita(AziendaAttivitaCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Only persisted activities (Id not 0) can be deleted.
        /// </summary>
        private bool CanCancellaAziendeAttivita()
        {
            if (AziendaAttivitaCorrente == null)
                return false;
            return (AziendaAttivitaCorrente.Id != 0);
        }
        /// <summary>
        /// Opens the window as a modal dialog, passing this view-model so the window works on the
        /// same current company and activity; the method returns when the window closes.
        /// </summary>
        private void RUAziendeAttivita()
        {
            WPFAttivitaReferenteUnico wp = new WPFAttivitaReferenteUnico(this);
            wp.ShowDialog();
        }
        /// <summary>
        /// The first entry is empty so the selector can show no choice; the real codes are S, N and
        /// F.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTipiVersamentiAnce()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle());
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Si" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "No" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Fuori Provincia" });
            return ltab;
        }
        /// <summary>
        /// The empty first entry has code "" while the INAIL entry's code is a single space, so the
        /// two stay distinct when matched by code.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLTipoPATUnilav()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Codice = "", Descrizione = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Codice = " ", Descrizione = "Soggetti INAIL" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Codice = "0000", Descrizione = "Ditta estera" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Codice = "0001", Descrizione = "Studi prof./altro" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Codice = "0002", Descrizione = "Impiegati agricoli" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Codice = "1000", Descrizione = "Colf" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Codice = "1001", Descrizione = "Operai agricoli" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 3, Codice = "2000", Descrizione = "Ministeri" });
            return ltab;
        }
        /// <summary>
        /// Payroll activity types, starting with an empty entry for no selection.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLTipoAttivitaPaghe()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle());
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Collaboratori" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Extra pubblici esercizi" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Cooperativa L.602/70" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Lavoro domestico" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Tirocinanti" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "O", Descrizione = "Coniugi creditori" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Forfettari" });
            return ltab;
        }
        /// <summary>
        /// Accrual-printing options, starting with an empty entry, then codes F and N.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLTipoStampaRatei()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle());
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Ferie escludi permessi" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Escludi tutto" });
            return ltab;
        }
        /// <summary>
        /// Filter predicate for the activity view. It matches a case-insensitive substring by
        /// upper-casing both sides: filter "ven" and description "Vendita" become "VEN" and
        /// "VENDITA", so the item is shown. Items that are not activities, have a null description,
        /// or meet a null filter are hidden.
        /// </summary>
        private bool LAziendeAttivitaViewFiltroDescrizione(object item)
        {
            Aziendeattivita att = item as Aziendeattivita;
            if (att == null || this.FiltroAttivita == null || att.Descrizione == null)
                return false;
            return att.Descrizione.ToUpper().Contains(FiltroAttivita.ToUpper());
        }
        #endregion
        #region DatiAnnuali
        /// <summary>
        /// Loads the annual data of the current activity; AziendaAttivitaCorrente must already be
        /// set.
        /// </summary>
        public void CaricaDatiAziendeAttivitaAnnuali()
        {
            this.LAziendeAA = provider.GetAziendeAA(AziendaAttivitaCorrente.Id);
        }

        /// <summary>
        /// Builds unsaved annual data for the current activity with every flag false. Save stays
        /// disabled until a non-zero year is entered, as CanAggiornaAziendeAA requires.
        /// </summary>
        private void NuovoAziendeAA()
        {
            AziendaAACorrente = new Aziendeattivitadatiannuali();
            AziendaAACorrente.Attivita = AziendaAttivitaCorrente;
            AziendaAACorrente.swIvaSospensione = false;
            AziendaAACorrente.swVentilazione = false;
            AziendaAACorrente.VersamentoIVTrimestre = false;
            AziendaAACorrente.AperturaEffettuata = false;
            AziendaAACorrente.ChiusuraEffettuata = false;
            VediPageAziendeAA();
            StackPanelBoolProperty = false;
        }
        /// <summary>
        /// Same clone-before-edit rule as the activity page: persisted annual data is replaced by
        /// its clone before the page opens.
        /// </summary>
        public void VediPageAziendeAA()
        {
            if (AziendaAACorrente.Id != 0)
                AziendaAACorrente = AziendaAACorrente.Clone() as Aziendeattivitadatiannuali;
            InfoPage.VediPage<UCAziendeAttivitaAnnuali>(ListaUC, this);
        }
        private void AggiornaAziendeAA()
        {
            // The duplicate-year check runs only for new records. An edited record keeps bridator year
            // unique only through the year the page shows.
            if (AziendaAACorrente.Id == 0)
            {
                // The check uses the loaded LAziendeAA, so CaricaDatiAziendeAttivitaAnnuali must
                // have run first. For example, if 2023 is already in the list, a new 2023 record
                // is refused with a message and nothing is saved.
                Aziendeattivitadatiannuali AziendaAA = LAziendeAA.FirstOrDefault(z => z.Anno == AziendaAACorrente.Anno);
                if (AziendaAA != null)
                {
                    MessageBox.Show("Attenzione esistono già i dati per questa attività per questo anno.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            // Saves and leaves the page in one step; unlike the activity save, no panel flag is
            // consulted.
            provider.AggiornaAziendaAA(AziendaAACorrente);
            Esci();
        }
        private bool CanAggiornaAziendeAA()
        {
            if (AziendaAACorrente == null)
                return false;
            return (AziendaAACorrente.Anno != 0);
        }
        private void CancellaAziendeAA()
        {
            if (MessageBox.Show("Confermi la cancellazione dei dati annuali dell'attività?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaAziendaAA(AziendaAACorrente);
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Copies the current annual data into a year the user types in. The preset of year plus
        /// one is overwritten by the typed value whenever the user confirms. Cancelling leaves
        /// everything unchanged.
        /// </summary>
        private void DuplicaAziendaAA()
        {
            int AnnoDaDuplicare = AziendaAACorrente.Anno + 1;
            InputBox wp = new InputBox("Immetti l'anno", TipoTexbox.Intero, 4);
            bool? swok = wp.ShowDialog();
            // The nullable result is compared with true, so both false and null count as cancel.
            if (swok == true)
            {
                AnnoDaDuplicare = wp.ValoreIntero;
                // Existence is checked through the provider for this activity and year, not
                // against the loaded list, so years saved since the last load are also caught.
                if (!provider.EsistonoDatiAnnuali(AziendaAttivitaCorrente.Id, AnnoDaDuplicare))
                {
                    Aziendeattivitadatiannuali AziendaAA = AziendaAACorrente.Clone() as Aziendeattivitadatiannuali;
                    AziendaAA.Anno = AnnoDaDuplicare;
                    // With Id reset to 0 the copy follows the same path as a new record; it then
                    // becomes the current annual data. LAziendeAA is not reloaded here.
                    AziendaAA.Id = 0;
                    provider.AggiornaAziendaAA(AziendaAA);
                    AziendaAACorrente = AziendaAA;
                }
                else
                    MessageBox.Show("Dati già esistenti per l'anno " + AnnoDaDuplicare.ToString());
            }
        }
        /// <summary>
        /// Only persisted annual data (Id not 0) can be deleted.
        /// </summary>
        private bool CanCancellaAziendeAA()
        {
            if (AziendaAACorrente == null)
                return false;
            return (AziendaAACorrente.Id != 0);
        }
        /// <summary>
        /// Accounting regimes, with an empty first entry for no selection.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLRegimeContabile()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Minimi" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Minori" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Professionisti" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Semplificato" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "G", Descrizione = "Ordinario" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Criterio cassa" });
            return ltab;
        }
        /// <summary>
        /// This list has no empty entry, so the selector always offers one of M, T or A.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLPeriodicitaIva()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Mensile" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Trimestrale" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Annuale" });
            return ltab;
        }
        /// <summary>
        /// VAT regimes; like the periodicity list, it has no empty entry.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLRegimeIVA()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Normale" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Autotrasporto" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Agenzia viaggi" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Agrario" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "B", Descrizione = "Beni usati" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Minimi" });
            return ltab;
        }
        /// <summary>
        /// Agricultural regimes, with an empty first entry.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLRegimeAgrario()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Normale" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Esonero" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Speciale" });
            return ltab;
        }
        /// <summary>
        /// Electronic-submission options, with an empty first entry; the codes are 0, 1 and 3.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLTipoInvioTelematico()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "0", Descrizione = "Predisposta dal soggetto" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "1", Descrizione = "Predisposta dal contribuente" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "3", Descrizione = "No trasmissione telematica" });
            return ltab;
        }
        /// <summary>
        /// Annual VAT model variants, with an empty first entry.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLModelloIvaAnnuale()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Quater ter" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "U", Descrizione = "Quater normale" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "Q", Descrizione = "Quater base" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Ter" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Normale" });
            return ltab;
        }
        /// <summary>
        /// Entries carry only a code and no description, so a selector bound to this list has to
        /// show Codice.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLModelloRedditi()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "740E" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "740F" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "740G" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "750E" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "750F" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "750G" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "760E" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "760F" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "760G" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "760S" });
            return ltab;
        }
        /// <summary>
        /// Each call builds a new collection, so the purchases and sales selectors never share one
        /// instance even though their entries match.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLIntraAcquisti()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Mensile" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Trimestrale" });

            return ltab;
        }
        /// <summary>
        /// Same entries as GetLIntraAcquisti, built as a separate collection.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetLIntraVendite()
        {
            ObservableCollection<Libreria.GestioneTabelle.Tabelle> ltab = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Mensile" });
            ltab.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Trimestrale" });

            return ltab;
        }
        /// <summary>
        /// Opens the registry search dialog; its ShowDialog returns the chosen record, or null when
        /// nothing is chosen, in which case nothing changes.
        /// </summary>
        private void ObbligatoAziendeAA()
        {
            WPFRicercaAnagrafica rca = new WPFRicercaAnagrafica();
            GestioneAnagrafica.Model.Anagrafica AnaObbligato = rca.ShowDialog();
            if (AnaObbligato == null)
                return;
            // The full record is reloaded by Id through GestioneAnagraficaProvider, and its
            // RagionprineVane value is copied into the displayed name.
            AziendaAACorrente.AnagraficaObbligato = GestioneAnagraficaProvider.GetAnagrafica(AnaObbligato.Id);
            AziendaAACorrente.RagSocAnagraficaObbligato = AziendaAACorrente.AnagraficaObbligato.RagionprineVane;
        }
        /// <summary>
        /// Clears the link and sets the displayed name to an empty string rather than null.
        /// </summary>
        private void CancObbligatoAziendeAA()
        {
            AziendaAACorrente.AnagraficaObbligato = null;
            AziendaAACorrente.RagSocAnagraficaObbligato = "";
        }
        /// <summary>
        /// Enabled only while a linked record with a non-zero Id is present.
        /// </summary>
        private bool CanCancObbligatoAziendeAA()
        {
            if (this.AziendaAACorrente == null)
                return false;
            if (AziendaAACorrente.AnagraficaObbligato == null)
                return false;
            return AziendaAACorrente.AnagraficaObbligato.Id != 0;
        }
        /// <summary>
        /// Same lookup flow as ObbligatoAziendeAA, applied to the delegate fields.
        /// </summary>
        private void DelegatoAziendeAA()
        {
            WPFRicercaAnagrafica rca = new WPFRicercaAnagrafica();
            GestioneAnagrafica.Model.Anagrafica AnaDelegato = rca.ShowDialog();
            if (AnaDelegato == null)
                return;
            AziendaAACorrente.AnagraficaDelegato = GestioneAnagraficaProvider.GetAnagrafica(AnaDelegato.Id);
            AziendaAACorrente.RagSocAnagraficaDelegato = AziendaAACorrente.AnagraficaDelegato.RagionprineVane;
        }
        /// <summary>
        /// Clears the delegate link and its displayed name.
        /// </summary>
        private void CancDelegatoAziendeAA()
        {
            AziendaAACorrente.AnagraficaDelegato = null;
            AziendaAACorrente.RagSocAnagraficaDelegato = "";
        }
        /// <summary>
        /// Enabled only while a delegate with a non-zero Id is linked.
        /// </summary>
        private bool CanCancDelegatoAziendeAA()
        {
            if (this.AziendaAACorrente == null)
                return false;
            if (AziendaAACorrente.AnagraficaDelegato == null)
                return false;
            return AziendaAACorrente.AnagraficaDelegato.Id != 0;
        }
        #endregion
        #region Contratti
        /// <summary>
        /// Loads the contracts of the current activity.
        /// </summary>
        public void CaricaDatiAziendeAttivitaContratti()
        {
            this.LAziendeAC = provider.GetAziendeAC(AziendaAttivitaCorrente.Id);
        }
        /// <summary>
        /// The first contract added to an activity is marked as the default one. LAziendeAC must be
        /// loaded, because Count is called on it.
        /// </summary>
        private void NuovoAziendeAC()
        {
            AziendaACCorrente = new Aziendeattivitacontratti();
            AziendaACCorrente.Attivita = AziendaAttivitaCorrente;
            AziendaACCorrente.swPredefinito = false;
            if (this.LAziendeAC.Count() == 0)
                AziendaACCorrente.swPredefinito = true;
            this.VediPageAziendeAC();
        }
        /// <summary>
        /// swModificaContratto starts true for a new contract. For a persisted one,
        /// provider.checkContratti sets it from the contract and activity Ids, and it gates
        /// CanCancellaAziendeAC. A persisted contract must have a non-null Contratto here.
        /// </summary>
        public void VediPageAziendeAC()
        {
            swModificaContratto = true;
            if (this.AziendaACCorrente.Id != 0)
            {
                AziendaACCorrente = this.AziendaACCorrente.Clone() as Aziendeattivitacontratti;
                swModificaContratto = provider.checkContratti(AziendaACCorrente.Contratto.Id, this.AziendaAttivitaCorrente.Id);
            }
            InfoPage.VediPage<UCAziendeAttivitaContratti>(ListaUC, this);
        }
        private void AggiornaAziendeAC()
        {
            if (this.AziendaACCorrente.Id == 0)
            {
                // Only a new link is checked. A contract Id already in the loaded list is refused
                // with a message and nothing is saved.
                Aziendeattivitacontratti AziendaAC = LAziendeAC.FirstOrDefault(z => z.Contratto.Id == this.AziendaACCorrente.Contratto.Id);
                if (AziendaAC != null)
                {
                    MessageBox.Show("Attenzione contratto già esistente per questa attività.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaAC(AziendaACCorrente);
            Esci();
        }
        /// <summary>
        /// Saving requires a chosen contract with a non-zero Id.
        /// </summary>
        private bool CanAggiornaAziendeAC()
        {
            if (AziendaACCorrente == null)
                return false;
            if (AziendaACCorrente.Contratto == null)
                return false;
            return (AziendaACCorrente.Contratto.Id != 0);
        }
        private void CancellaAziendeAC()
        {
            if (MessageBox.Show("Confermi la cancellazione del contratto dell'attività?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaAziendaAC(AziendaACCorrente);
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Deletion needs a persisted link and a true swModificaContratto flag, as set when the
        /// page opened.
        /// </summary>
        private bool CanCancellaAziendeAC()
        {
            if (this.AziendaACCorrente == null || !swModificaContratto)
                return false;
            return (AziendaACCorrente.Id != 0);
        }
        #endregion
        #region Enti
        /// <summary>
        /// Loads the company's entities first through CaricaDatiAziendeEnti, then the activity's
        /// links to them.
        /// </summary>
        public void CaricaDatiAziendeAttivitaEnti()
        {
            CaricaDatiAziendeEnti();
            this.LAziendeAE = provider.GetAziendeAE(AziendaAttivitaCorrente.Id);
        }
        /// <summary>
        /// The new link starts with an empty Aziendeenti, so CanAggiornaAziendeAE stays false until
        /// an entity with a non-zero Id is chosen.
        /// </summary>
        private void NuovoAziendeAE()
        {
            AziendaAECorrente = new Aziendeattivitaenti();
            AziendaAECorrente.Attivita = AziendaAttivitaCorrente;
            AziendaAECorrente.AziendeEnti = new Aziendeenti();
            this.VediPageAziendeAE();
        }
        public void VediPageAziendeAE()
        {
            if (AziendaAECorrente.Id != 0)
                AziendaAECorrente = AziendaAECorrente.Clone() as Aziendeattivitaenti;
            InfoPage.VediPage<UCAziendeAttivitaEnti>(ListaUC, this);
        }
        private void AggiornaAziendeAE()
        {
            if (LAziendeAE.Count() >= 0)
            {
                // Refuses a link to an entity already present in the loaded list.
                Aziendeattivitaenti AziendaAC = LAziendeAE.FirstOrDefault(z => z.AziendeEnti.Id == this.AziendaAECorrente.AziendeEnti.Id);
                if (AziendaAC != null)
                {
                    MessageBox.Show("Attenzione ente già esistente per questa attività.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
                // Also refuses an entity whose TipoPosizione matches that of any linked entity.
                // For example, with one linked entity of position type X, a different entity of
                // type X is rejected.
                AziendaAC = LAziendeAE.FirstOrDefault(z => z.AziendeEnti.TipoPosizione == this.AziendaAECorrente.AziendeEnti.TipoPosizione);
                if (AziendaAC != null)
                {
                    MessageBox.Show("Attenzione per questa attività esiste già un'ente con lo stesso tipo di posizione.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Question);
                    return;
                }
            }
            provider.AggiornaAziendaAE(AziendaAECorrente);
            Esci();
        }
        /// <summary>
        /// Saving requires a chosen entity with a non-zero Id.
        /// </summary>
        private bool CanAggiornaAziendeAE()
        {
            if (AziendaAECorrente == null)
                return false;
            if (AziendaAECorrente.AziendeEnti == null)
                return false;
            return (AziendaAECorrente.AziendeEnti.Id != 0);
        }
        /// <summary>
        /// Asks for confirmation with No as the default button, deletes the link on Yes and exits
        /// the page.
        /// </summary>
        private void CancellaAziendeAE()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'ente dell'attività?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaAziendaAE(AziendaAECorrente);
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Only persisted links (Id not 0) can be deleted.
        /// </summary>
        private bool CanCancellaAziendeAE()
        {
            if (this.AziendaAECorrente == null)
                return false;
            return (AziendaAECorrente.Id != 0);
        }
        #endregion
        #region 770
        /// <summary>
        /// The 770 data is keyed by the company's IdAnagrafica, not by any activity.
        /// </summary>
        internal void LeggiDati770()
        {
            Dati770 = provider.GetDati770(this.AziendaCorrente.IdAnagrafica);
        }

        /// <summary>
        /// Saves Dati770 for the same IdAnagrafica it was read with.
        /// </summary>
        internal void Aggiorna770()
        {
            provider.Aggiorna770(Dati770, AziendaCorrente.IdAnagrafica);
        }

        /// <summary>
        /// Deletes first, then disposes both 770 commands before RichiamoAnagrafica runs, so
        /// neither command is used after the data is gone.
        /// </summary>
        internal void Cancella770()
        {
            provider.Cancella770(Dati770);
            Aggiorna770Command.Dispose();
            Cancella770Command.Dispose();
            RichiamoAnagrafica();
        }
        #endregion
    }
}
