/*
 * Contract editor view-model: it fills the lookup lists behind the editor's combo boxes, creates
 * the commands and moves between the editor's pages. The constructor loads data from the provider,
 * from GestoreTabelle and from fixed in-code lists, and it also completes each CNEL code with its
 * area description and its Uniemens code. Aggiungi or Modifica sets ContrattoCorrente and then
 * calls VediPageGestione, which builds the side panel and creates the save and delete commands.
 * EsciPageGestione reloads the contract list and disposes those commands. Cancella deletes the
 * dependent records before the contract itself, and every page shares ContrattoCorrente,
 * ListaLivelli and ListaUC.
 */
using Contratti.DataAccess;
using Contratti.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged

    {
        /// <summary>
        /// Aggiungi sets this to true and Modifica sets it to false. It is a plain public field, so
        /// changing it raises no PropertyChanged.
        /// </summary>
        public bool NuovoItem = false;
        private bool swaggiornaprospetti = true;
        private Controlli.StackPanel stacklivelli = null;
        private Controlli.StackPanel stackelemento = null;
        private ContextMenu popupMenu = new ContextMenu();
        private string filtroVocipagaaccorpabili = null;

        /// <summary>
        /// The provider is stored first because most loads below go through it. ListaCodiciccnl
        /// must be loaded before the CNEL loop, which reads it.
        /// </summary>
        public ContrattiVVM(ContrattiProvider provider)
        {
            this.provider = provider;
            ListaSettori = this.provider.GetSettori();

            ListaContratti = this.provider.GetContratti();
            // The filter is attached only if FiltroContratti already holds text at this point.
            // Otherwise the default view shows every contract.
            ListaContrattiView = CollectionViewSource.GetDefaultView(ListaContratti);
            if (!String.IsNullOrEmpty(FiltroContratti))
                ListaContrattiView.Filter = ListaContrattiViewFiltro;

            ListaTipiEdilizia = new ObservableCollection<Tabelle>();
            // The empty Tabelle at index 0 gives the combo box a blank choice. Several of the
            // lists below start the same way, but some, such as ListaOperazioniMinimi and
            // ListaTipiCompetenza, have no blank entry.
            ListaTipiEdilizia.Add(new Tabelle());
            ListaTipiEdilizia.Add(new Tabelle() { Codice = "01", Descrizione = "INDUSTRIA" });
            ListaTipiEdilizia.Add(new Tabelle() { Codice = "02", Descrizione = "ARTIGIANATO" });
            ListaTipiEdilizia.Add(new Tabelle() { Codice = "03", Descrizione = "COOPERATIVE" });
            ListaTipiEdilizia.Add(new Tabelle() { Codice = "04", Descrizione = "PICCOLA INDUSTRIA" });

            ListaCodiciccnl = this.provider.CaricaContrattiUniemens();
            ListaCodiciCNEL = this.provider.CaricaContrattiCNEL();
            ListaAziende = RicercaAziendaProvider.GetAziende();

            // The area table is loaded once, and each CNEL item then looks up its Area code in it.
            // Items with no Area, or with a code missing from the table, keep their current
            // DescrizioneArea.
            ObservableCollection<Tabelle> tabellaarea = GestoreTabelle.GetTabelle(TipoTabella.AREE_INPS);
            foreach (Contratticnel item in ListaCodiciCNEL)
            {
                if (!String.IsNullOrEmpty(item.Area))
                {
                    Tabelle area = tabellaarea.FirstOrDefault(x => x.Codice == item.Area);
                    if (area != null)
                        item.DescrizioneArea = area.Descrizione;
                }
                // If several Uniemens contracts share this CNEL code, the first one in the list
                // wins. If none matches, Contrattoccnl is left as it is.
                var ccnl = ListaCodiciccnl.FirstOrDefault(x => x.CodiceCNEL == item.Codice);
                if (ccnl != null)
                    item.Contrattoccnl = ccnl.Codice;
            }
            ListaCodiciRS = GestoreTabelle.GetTabelle(TipoTabella.DA_CODICE_INPS);
            ListaCodiciUnilav = GestoreTabelle.GetTabelle(TipoTabella.SINTETIZZA_STANDARD_RL);
            ListaLivelliUnilav = GestoreTabelle.GetTabelle(TipoTabella.SINTETIZZA_STANDARD_LIV);
            ListaGruppiIpsema = new ObservableCollection<Tabelle>();
            ListaGruppiIpsema.Add(new Tabelle());
            ListaGruppiIpsema.Add(new Tabelle() { Codice = "1", Descrizione = "COMANDANTE/DIR.MACCHINA" });
            ListaGruppiIpsema.Add(new Tabelle() { Codice = "2", Descrizione = "I° UFFICIALE" });
            ListaGruppiIpsema.Add(new Tabelle() { Codice = "3", Descrizione = "ALTRI UFFICIALI" });
            ListaGruppiIpsema.Add(new Tabelle() { Codice = "4", Descrizione = "SOTTUFFICIALI E COMUNI" });

            ListaProvince = this.provider.CaricaProvince(true);

            ListaOperazioniMinimi = new ObservableCollection<Tabelle>();
            ListaOperazioniMinimi.Add(new Tabelle() { Codice = "V", Descrizione = "Visualizzazione" });
            ListaOperazioniMinimi.Add(new Tabelle() { Codice = "A", Descrizione = "Aggiornamento" });

            ListaTipiValori = new ObservableCollection<Tabelle>();
            ListaTipiValori.Add(new Tabelle());
            ListaTipiValori.Add(new Tabelle() { Codice = "P", Descrizione = "PERCENTUALE" });
            ListaTipiValori.Add(new Tabelle() { Codice = "I", Descrizione = "IMPORTO" });

            ListaTipiVocipaga = new ObservableCollection<Tabelle>();
            ListaTipiVocipaga.Add(new Tabelle());
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "H", Descrizione = "ORE" });
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "G", Descrizione = "GIORNI" });
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "I", Descrizione = "IMPORTO" });
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "M", Descrizione = "MESI/12MI" });
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "D", Descrizione = "DOPPIO INPUT" });
            ListaTipiVocipaga.Add(new Tabelle() { Codice = "N", Descrizione = "NETTA" });

            ListaTipiCompetenza = new ObservableCollection<Tabelle>();
            ListaTipiCompetenza.Add(new Tabelle() { Codice = "C", Descrizione = "COMPETENZA" });
            ListaTipiCompetenza.Add(new Tabelle() { Codice = "T", Descrizione = "TRATTENUTA" });
            // Here a null Codice is a real option, not a blank placeholder, so selecting this
            // entry stores null.
            ListaTipiCompetenza.Add(new Tabelle() { Codice = null, Descrizione = "NON ENTRA NEL CALCOLO" });

            ListaTipiAnzianita = new ObservableCollection<Tabelle>();
            ListaTipiAnzianita.Add(new Tabelle() { Codice = "A", Descrizione = "ADDIZIONA" });
            ListaTipiAnzianita.Add(new Tabelle() { Codice = "S", Descrizione = "SOTTRAI" });
            ListaTipiAnzianita.Add(new Tabelle() { Codice = "F", Descrizione = "FORZA" });
            // As with ListaTipiCompetenza, the null code is the selectable "excluded" choice.
            ListaTipiAnzianita.Add(new Tabelle() { Codice = null, Descrizione = "ESCLUSA"});
            
            ListaTipiValoreVocipaga = new ObservableCollection<Tabelle>();
            ListaTipiValoreVocipaga.Add(new Tabelle() { Codice = "C", Descrizione = "COSTANTE" });
            ListaTipiValoreVocipaga.Add(new Tabelle() { Codice = "I", Descrizione = "INDICE" });

            ListaOperazioniVocipaga = new ObservableCollection<Tabelle>();
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = "+", Descrizione = "ADDIZIONA" });
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = "-", Descrizione = "SOTTRAI" });
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = "X", Descrizione = "MOLTIPLICA" });
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = ":", Descrizione = "DIVIDI" });
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = "%", Descrizione = "PERCENTO" });
            ListaOperazioniVocipaga.Add(new Tabelle() { Codice = "=", Descrizione = "UGUALE" });

            ListaTipiMoltiplicatore = new ObservableCollection<Tabelle>();
            ListaTipiMoltiplicatore.Add(new Tabelle());
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "1", Descrizione = "FESTIVITA' GODUTA" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "2", Descrizione = "FERIE GODUTE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "3", Descrizione = "PERMESSI GODUTI" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "4", Descrizione = "FESTIVITA' NON GODUTE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "5", Descrizione = "FERIE NON GODUTE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "6", Descrizione = "PERMESSI NON GODUTI" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "7", Descrizione = "RATEO 13MA" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "8", Descrizione = "RATEO 14MA" });
            // Codes are strings, so "10" follows "8" only because of insertion order. There is no
            // "9" entry, so a stored value of "9" matches nothing in this list.
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "10", Descrizione = "ASSENZE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "11", Descrizione = "PERMESSI SINDACALI" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "12", Descrizione = "ASSEMBLEA SINDACALE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "13", Descrizione = "PERMESSI FUNZIONI ELETTIVE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "14", Descrizione = "PERMESSI CORSI DI FORMAZIONE" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "15", Descrizione = "PERMESSI STUDIO" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "16", Descrizione = "PROVVEDIMENTI DISCIPLINARI" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "17", Descrizione = "PROVVEDIMENTI AUTORITA' GIUDIZIARIA" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "18", Descrizione = "SCIOPERO" });
            ListaTipiMoltiplicatore.Add(new Tabelle() { Codice = "19", Descrizione = "ASPETTATIVA NON RETRIBUITA" });

            // This table is ordered by description, not by code.
            ListaIndiciVocipaga = GestoreTabelle.GetTabelle("INDICIVOCI", OrdineTabelle.DESCRIZIONE);

            // The table is copied into a new collection sorted by Id, so the inserts and edits
            // below do not touch the collection GestoreTabelle returned.
            ListaSezioniProspetto = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle("SEZIONIPROSPETTO", ValoreNullo.MIN).OrderBy(o => o.Id));

            // The code needs at least two entries. If the table has fewer, indexing [1] throws
            // ArgumentOutOfRangeException. Whatever entry sorts second by Id is overwritten as
            // SA1.
            ListaSezioniProspetto[1].Codice = "SA1";
            ListaSezioniProspetto[1].Descrizione = "SALARI - DATI RETRIBUTIVI";

            // SA2 to SA5 are inserted right after SA1 and reuse bridator Id, so five entries share one
            // Id and only Codice tells them apart. A lookup by Id finds SA1 first. Insert them in
            // this order so that indexes 2 to 5 stay contiguous.
            ListaSezioniProspetto.Insert(2, new Tabelle() { Id = ListaSezioniProspetto[1].Id, Codice = "SA2", Descrizione = "SALARI - INDENNITA' CARICO INPS" });
            ListaSezioniProspetto.Insert(3, new Tabelle() { Id = ListaSezioniProspetto[1].Id, Codice = "SA3", Descrizione = "SALARI - RITENUTE PREVIDENZIALI ED ASSICURATIVE" });
            ListaSezioniProspetto.Insert(4, new Tabelle() { Id = ListaSezioniProspetto[1].Id, Codice = "SA4", Descrizione = "SALARI - TRATTENUTE E BONUS FISCALI" });
            ListaSezioniProspetto.Insert(5, new Tabelle() { Id = ListaSezioniProspetto[1].Id, Codice = "SA5", Descrizione = "SALARI - ALTRI DATI" });

            ListaQuadriDm = new ObservableCollection<Tabelle>();
            ListaQuadriDm.Add(new Tabelle());
            ListaQuadriDm.Add(new Tabelle() { Codice = "B", Descrizione = "B" });
            ListaQuadriDm.Add(new Tabelle() { Codice = "D", Descrizione = "D" });

            ListaTipiImponibiliSociali = new ObservableCollection<Tabelle>();
            ListaTipiImponibiliSociali.Add(new Tabelle());
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "1", Descrizione = "NORMALE 1" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "2", Descrizione = "NORMALE 2" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "3", Descrizione = "DIARIA O TRASFERTA" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "4", Descrizione = "MENSILITA' AGGIUNTIVA" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "5", Descrizione = "ARRETRATI P.D." });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "6", Descrizione = "SOSTITUTIVA PREAVVISO" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "7", Descrizione = "CASSA EDILE (ins.anche in 1)" });
            ListaTipiImponibiliSociali.Add(new Tabelle() { Codice = "8", Descrizione = "DECONTRIBUZIONE EROGAZIONI VARIABILI" });

            ListaTipiImponibiliFiscali = new ObservableCollection<Tabelle>();
            ListaTipiImponibiliFiscali.Add(new Tabelle());
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "1", Descrizione = "NORMALE 1" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "2", Descrizione = "NORMALE 2" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "3", Descrizione = "DIARIA O TRASFERTA" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "4", Descrizione = "MENSILITA' AGGIUNTIVA" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "5", Descrizione = "ARRETRATI P.D." });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "6", Descrizione = "SOSTITUTIVA PREAVVISO" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "7", Descrizione = "ACCONTI T.F.R.)" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "8", Descrizione = "ANTICIPI T.F.R." });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "9", Descrizione = "RITENUTA D'ACCONTO" });
            ListaTipiImponibiliFiscali.Add(new Tabelle() { Codice = "10", Descrizione = "INCENTIVO ALL'ESODO" });

            ListaTipiSelezioni = new ObservableCollection<Tabelle>();
            ListaTipiSelezioni.Add(new Tabelle() { Codice = "O", Descrizione = "ORDINARIA" });
            ListaTipiSelezioni.Add(new Tabelle() { Codice = "L", Descrizione = "LICENZIAMENTO" });
            ListaTipiSelezioni.Add(new Tabelle() { Codice = "A", Descrizione = "AGGIUNTIVA MESE" });
            ListaTipiSelezioni.Add(new Tabelle() { Codice = "M", Descrizione = "MENS. AGGIUNTIVA" });

            // ENPALS
            ListaTipiEst = GestoreTabelle.GetTabelle(TipoTabella.TIPO_LAV_ENPALS, OrdineTabelle.CODICE, ValoreNullo.MIN);
            TipiRetribuzioniEnpals = GestoreTabelle.GetTabelle(TipoTabella.RETRIBUZIONI_PER_MANSIONI, OrdineTabelle.CODICE, ValoreNullo.MIN);

            ListaTipiBancaOre = new ObservableCollection<Tabelle>();
            ListaTipiBancaOre.Add(new Tabelle());
            ListaTipiBancaOre.Add(new Tabelle() { Codice = "I", Descrizione = "Ingresso" });
            ListaTipiBancaOre.Add(new Tabelle() { Codice = "U", Descrizione = "Uscita" });
            
            // LISTA VALORI SEZIONE PM
            ListaTipiRetribuzioniPM = new ObservableCollection<Tabelle>();
            ListaTipiRetribuzioniPM.Add(new Tabelle());
            ListaTipiRetribuzioniPM.Add(new Tabelle() { Codice = "V", Descrizione = "Variabile" });
            ListaTipiRetribuzioniPM.Add(new Tabelle() { Codice = "S", Descrizione = "Straordinaria" });

            // LISTA VALORI SEZIONE ACCESSORIE
            ListaTipiRetribuzioniAccessorie = new ObservableCollection<Tabelle>();
            // The blank entry uses an explicit empty string for Codice rather than null. A binding
            // or comparison against null will not match this entry.
            ListaTipiRetribuzioniAccessorie.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaTipiRetribuzioniAccessorie.Add(new Tabelle() { Codice = "S", Descrizione = "Straordinari" });
            ListaTipiRetribuzioniAccessorie.Add(new Tabelle() { Codice = "P", Descrizione = "Premi di produttività" });
            ListaTipiRetribuzioniAccessorie.Add(new Tabelle() { Codice = "A", Descrizione = "Altro" });

            // BANCA ORE
            ListaBancaOre = this.provider.CaricaBancaOre();
            // The empty Bancaore is inserted after loading, so the provider's order is kept from
            // index 1 onward.
            ListaBancaOre.Insert(0, new Bancaore());
            
            ListaTipiIntegrazione = this.provider.CaricaTipiIntegrazione();
            ListaTipiProfiliIntegrazione = this.provider.CaricaTipiProfiliIntegrazione();

            // Adding and deleting calculation elements are always enabled. Updating, duplicating
            // and merging each depend on their own Can method.
            AggiungiElementoCalcoloCommand = new DelegateCommand(o => AggiungiElementiCalcoli(), o => true);
            CancellaElementoCalcoloCommand = new DelegateCommand(o => CancellaElementiCalcoli(), o => true);
            AggiornaElementoCalcoloCommand = new DelegateCommand(o => AggiornaElementiCalcoli(), o => CanAggiornaElementiCalcoli());
            DuplicaVocipagaCommand = new DelegateCommand(o => DuplicaVocipaga(), o => CanDuplicaVocipaga());
            AccorpaVocipagaCommand = new DelegateCommand(o => AccorpaVocipaga(), o => CanAccorpaVocipaga());
        }

        /// <summary>
        /// A null item or a null FiltroContratti hides the row. Otherwise the match is a
        /// case-insensitive substring test on Descrizione, done by upper-casing both sides; for
        /// example, "met" matches "METALMECCANICI".
        /// </summary>
        private bool ListaContrattiViewFiltro(object item)
        {
            var itema = (Contratti.Model.Contratti)item;
            if (itema == null || FiltroContratti == null)
                return false;
            else
                return itema.Descrizione.ToUpper().Contains(FiltroContratti.ToUpper());
        }

        #region PROPRIETA'

        /// <summary>
        /// Each time the command is queried it resets IsDuplicate on the current contract, and only
        /// then reads IsValid. So validity is always judged with the duplicate flag cleared.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            ContrattoCorrente.IsDuplicate = false;
            var ret = ContrattoCorrente.IsValid;
            return ret;
        }

        /// <summary>
        /// Delete is enabled only for a contract that has already been saved, which
        /// ControlloCommand detects by a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true; else return false;
        }
        #endregion

        #region METODI DI SUPPORTO

        /// <summary>
        /// An Id of 0 marks a contract that is not yet stored, such as the one Aggiungi creates.
        /// </summary>
        private bool ControlloCommand()
        {
            if (ContrattoCorrente.Id == 0) return false; else return true;
        }

        /// <summary>
        /// Only ListaContratti is announced. Other lists changed by a save or delete raise no
        /// notification here.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaContratti");
        }

        /// <summary>
        /// PropertyChanged is raised only when there are subscribers.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        /// <summary>
        /// The new contract takes its code from the provider, and its Id stays 0, so Cancella
        /// remains disabled until it is saved. The sector can always be edited on a new contract.
        /// </summary>
        public void Aggiungi()
        {
            ContrattoCorrente = new Contratti.Model.Contratti();
            ContrattoCorrente.Codice = provider.getnuovocodice();
            NuovoItem = true;
            AbilitaSettore = true;
            VediPageGestione();
        }
        /// <summary>
        /// The item passed in is edited directly, not a copy. Whether the sector can still be
        /// changed is decided by provider.CheckSettore on the contract's Id.
        /// </summary>
        public void Modifica(Contratti.Model.Contratti item)
        {
            ContrattoCorrente = item;
            NuovoItem = false;
            AbilitaSettore = provider.CheckSettore(ContrattoCorrente.Id);
            VediPageGestione();
        }
        /// <summary>
        /// The list is reloaded from the provider, so the bound list is replaced by stored data.
        /// The null checks cover leaving the page before VediPageGestione has created the commands.
        /// </summary>
        public void EsciPageGestione()
        {
            ListaContratti = provider.GetContratti();
            InfoPage.EsciPage(ListaUC);
            if (AggiornaCommand != null)
                AggiornaCommand.Dispose();
            if (CancellaCommand != null)
                CancellaCommand.Dispose();
        }
        /// <summary>
        /// CreaPannello runs first because it reads ContrattoCorrente.swEdilizia to decide whether
        /// to add the Prevedi button. The commands are created again on each entry, in pairs with
        /// the Dispose calls in EsciPageGestione.
        /// </summary>
        public void VediPageGestione()
        {
            CreaPannello();
            InfoPage.VediPage<UCContrattiGestione>(ListaUC, this);
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }
        /// <summary>
        /// If the provider reports failure, the user stays on the page with the data still there.
        /// Only on success does the page close and the list get refreshed.
        /// </summary>
        public void Aggiorna()
        {
            if (!provider.Aggiorna(ContrattoCorrente)) return;
            EsciPageGestione();
            AggiornaStato();
        }
        /// <summary>
        /// The confirmation defaults to No. For each apprenticeship profile its start dates are
        /// deleted before the profile itself, and for each level its pay values and elements are
        /// deleted before the level.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            //CANCELLAZIONE DEI RECORD COLLEGATI (ORDINATA)
            //CANCELLA APPRENDISTATO
            if (ListaApprendistato == null) ListaApprendistato = provider.CaricaApprendistato(ContrattoCorrente.Id);
            foreach (Apprendistato item in ListaApprendistato)
            {
                foreach (ApprendistatoDecorrenze decorrenze in item.ListaDecorrenze)
                {
                    provider.CancellaApprendistatoDecorrenze(decorrenze);
                }
                
                provider.CancellaApprendistato(item);
            }
            //CANCELLA LIVELLI
            if (ListaLivelli == null) ListaLivelli = provider.GetLivelli(ContrattoCorrente.Id);
            foreach (Livelli item in ListaLivelli)
            {
                //CANCELLA VALORIPAGA
                provider.CancellaValoriPaga(item.Id);
                //CANCELLA ELEMENTI LIVELLO
                foreach (LivelliElementi itemelem in provider.CaricaLivelliElementi(item.Id))
                {
                    provider.CancellaElementoLivello(itemelem.IdLivello, itemelem.IdElemento, itemelem.Progressivo);
                }
                provider.CancellaLivelli(item);
            }
            // CancellaContratto by Id runs before provider.Cancella. If Cancella returns false,
            // the method returns while the page is still open.
            provider.CancellaContratto(ContrattoCorrente.Id);
            if (!provider.Cancella(ContrattoCorrente)) return;
            EsciPageGestione();
            AggiornaStato();
        }
        /// <summary>
        /// The panel is emptied and rebuilt on each call, and it is made visible if it was
        /// collapsed. The Prevedi button is added only for contracts with swEdilizia set, and
        /// Testata is the button selected at the start.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.AggiungiBottone("Testata", RichiamoTestata);
            Pannello.AggiungiBottone("Livelli", RichiamoLivelli);
            Pannello.AggiungiBottone("Altri importi", RichiamoAltriImporti);
            Pannello.AggiungiBottone("Profili apprendistato", RichiamoProfiliApprendistato);
            Pannello.AggiungiBottone("Maggiorazioni", RichiamoMaggiorazioni);
            Pannello.AggiungiBottone("Voci variabili", RichiamoVociVariabili);
            Pannello.AggiungiBottone("Strutture", RichiamoStrutture);
            Pannello.AggiungiBottone("Integrazione mal./inf.", RichiamoIntegrazione);
            Pannello.AggiungiBottone("Ferie aggiuntive", RichiamoFerieAggiuntive);
            if (ContrattoCorrente != null && ContrattoCorrente.swEdilizia) Pannello.AggiungiBottone("Contributo Prevedi", RichiamoContributoPrevedi);
            Pannello.BottoneAttivo = "Testata";
        }
        /// <summary>
        /// The Prevedi contributions are fetched and the levels reloaded from the provider before
        /// the page opens, so that page shows stored data.
        /// </summary>
        private void RichiamoContributoPrevedi()
        {
            GetContributiPrevedi();
            ListaLivelli = provider.GetLivelli(ContrattoCorrente.Id);
            InfoPage.CambiaPage<UCCtrPrevedi>(ListaUC, this);
        }
        private void RichiamoTestata()
        {
            InfoPage.CambiaPage<UCContrattiGestione>(ListaUC, this);
        }
        private void RichiamoLivelli()
        {
            InfoPage.CambiaPage<UCContrattiLivelli>(ListaUC, this);
        }
        private void RichiamoAltriImporti()
        {
            InfoPage.CambiaPage<UCContrattiAltriImporti>(ListaUC, this);
        }
        private void RichiamoProfiliApprendistato()
        {
            InfoPage.CambiaPage<UCContrattiApprendistato>(ListaUC, this);
        }
        private void RichiamoMaggiorazioni()
        {
            InfoPage.CambiaPage<UCContrattiMaggiorazioni>(ListaUC, this);
        }
        /// <summary>
        /// Yes is the default answer. It builds a new, unsaved Contratti whose Id stays 0, used as
        /// the reference for the standard pay items. No makes the current contract the reference.
        /// </summary>
        private void RichiamoVociVariabili()
        {
            if (MessageBox.Show("Contratto standard?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
            {
                ContrattoRiferimento = new Contratti.Model.Contratti();
                ContrattoRiferimento.Descrizione = "Voci contratto standard";
            }
            else
            { 
                ContrattoRiferimento = ContrattoCorrente;
            }
            InfoPage.CambiaPage<UCContrattiVocipaga>(ListaUC, this);
        }
        private void RichiamoStrutture()
        {
            InfoPage.CambiaPage<UCContrattiSelezioni>(ListaUC, this);
        }
        private void RichiamoIntegrazione()
        {
            InfoPage.CambiaPage<UCContrattiIntegrazioni>(ListaUC, this);
        }
        private void RichiamoFerieAggiuntive()
        {
            InfoPage.CambiaPage<UCContrattiFerie>(ListaUC, this);
        }

        /// <summary>
        /// This replaces ListaLivelli with the levels stored for the current contract's Id.
        /// </summary>
        internal void CaricaLivelli()
        {
            ListaLivelli = provider.GetLivelli(ContrattoCorrente.Id);
        }

        /// <summary>
        /// The new level is not added to ListaLivelli here. Its Ordine is the last level's Ordine
        /// plus one, so if the last level has Ordine 5 the new one gets 6, and an empty list gives
        /// 1. This assumes ListaLivelli is loaded and its last item has the highest Ordine.
        /// </summary>
        internal void AggiungiLivelli()
        {
            LivelloCorrente = new Livelli();
            LivelloCorrente.IdContratto = ContrattoCorrente.Id;
            if (ListaLivelli.Count == 0)
                LivelloCorrente.Ordine = 1;
            else
                LivelloCorrente.Ordine = ListaLivelli.Last().Ordine + 1;
            VediPageLivelli();
        }
    }
}
