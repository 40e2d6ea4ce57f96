/*
 * Part of the RapportiLavoroVVM view model that manages the commands and selection checks behind
 * the employment-relationship screens. For each central UserControl type, DisabilitaCommand
 * disposes the DelegateCommand instances tied to that type, and AbilitaCommand builds fresh ones.
 * Each new command pairs an action with a can-execute predicate, and many of those predicates are
 * the Abilita methods at the end of this file. MostraUC keeps one cached instance per control type
 * and places it in the body panel. The employee list is filtered by name and hire progressive
 * through ListaRapportiViewFiltro, which ApplicaFiltri installs. RicercaAziende switches the
 * global company, and CaricaDati reloads the list as of the last day of the current month.
 */
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Main.DataAccess;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli.Command;
using Libreria.GestioneTabelle;
using Globali;
using System.Windows.Controls;
using Libreria.FileManagement;
using LibUniCalcoloCostoAzienda;
using System.Windows;
using FonteStampa.RapportiLavoro;
using RapportiLavoro.Model;
using RapportiLavoro.DataAccess;
using Libreria.Dipendenti;
using Libreria.DelphiProcedure;
using Libreria.FileManagement.Unilav;
using Controlli;
using GestioneAnagrafica.Model;
using Libreria.FileManagement.F110;
using Libreria.FileManagement.PosizioniAssicurative;
using Libreria.FileManagement.Cud;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {

        #region Flag Abilitazione Button

        /// <summary>
        /// Disposes the commands that belong to the given control, chosen by the control's full
        /// type name. It pairs with AbilitaCommand, which creates the instances disposed here. A
        /// type missing from both switches matches no case, so nothing is disposed.
        /// </summary>
        private void DisabilitaCommand(UserControl uccorrente)
        {
            // The match is on the namespace-qualified type name as a string, so renaming a control
            // class or moving it to another namespace silently drops it into no case, with no
            // compile error.
            switch (uccorrente.GetType().ToString())
            {
                // Five different controls share the same two rapporto commands, so leaving any of
                // them disposes both.
                case "RapportiLavoro.UCRapportoLavoroPrincipale":
                case "RapportiLavoro.UCRapportiLavoroAltriDati":
                case "RapportiLavoro.UCRapportiLavoroAltriDati2":
                case "RapportiLavoro.UCRapportoLavoroTFR":
                case "RapportiLavoro.UCRapportiLavoroInpdap":
                    AggiornaRapportoCommand.Dispose();
                    CancellaRapportoCommand.Dispose();
                    break;

                // The family tab owns the largest group, covering family members, annual data, ANF
                // and income. RateoRicalcoloAnfCommand is created for this tab in AbilitaCommand
                // but is not in this list.
                case "RapportiLavoro.UCRapportiLavoroFamiliari":
                    AggiornaFamiliariCommand.Dispose();
                    CancellaFamiliariCommand.Dispose();
                    NuovoFamiliariCommand.Dispose();
                    StampaAssegniCommand.Dispose();
                    StampaDetrazioniCommand.Dispose();
                    NuovoDatiAnnualiCommand.Dispose();
                    DuplicaDatiAnnualiCommand.Dispose();
                    CancellaDatiAnnualiCommand.Dispose();
                    AggiornaDatiAnnualiCommand.Dispose();
                    DatiANFCommand.Dispose();
                    RicalcoloAnfCommand.Dispose();
                    ANF43Command.Dispose();
                    RedditiCommand.Dispose();
                    break;

                // The activity tab's commands cover activities, Unilav transformation and
                // secondment, elements and entities.
                case "RapportiLavoro.UCRapportiLavoroVarianti":
                    AggiornaAttivitaCommand.Dispose();
                    NuovoAttivitaCommand.Dispose();
                    UnilavTrasfCommand.Dispose();
                    DistaccoCommand.Dispose();
                    DuplicaAttivitaCommand.Dispose();
                    CancellaAttivitaCommand.Dispose();
                    AggiungiElementoCommand.Dispose();
                    CancellaElementoCommand.Dispose();
                    AggiungiEnteCommand.Dispose();
                    CancellaEnteCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportiPrecedenti":
                    NuovoPrecedentiCommand.Dispose();
                    ImportaPrecedentiCommand.Dispose();
                    AggiornaPrecedentiCommand.Dispose();
                    CancellaPrecedentiCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportoLavoroRatei":
                    NuovoRateoCommand.Dispose();
                    AggiornaRateoCommand.Dispose();
                    CancellaRateoCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportoLavoroArretratiINPS":
                    NuovoArretratoCommand.Dispose();
                    AggiornaArretratoCommand.Dispose();
                    CancellaArretratoCommand.Dispose();
                    break;

                case "RapportiLavoro.UCDatiAnnuali":
                    NuovoDatoAnnualeCommand.Dispose();
                    AggiornaDatoAnnualeCommand.Dispose();
                    CancellaDatoAnnualeCommand.Dispose();
                    break;

                case "RapportiLavoro.UCAssistenzaFiscale":
                    Nuovo730Command.Dispose();
                    Aggiorna730Command.Dispose();
                    Cancella730Command.Dispose();
                    break;

                case "RapportiLavoro.UCRapportoLavoroOneri":
                    AggiornaOnereCommand.Dispose();
                    CancellaOnereCommand.Dispose();
                    NuoviOneriCommand.Dispose();
                    CancellaOneriCommand.Dispose();
                    break;

                // The presence tab and its two sub-views, presences and schedules, each have their
                // own case, so each control disposes only its own commands.
                case "RapportiLavoro.UCRapportiLavoroPresenze":
                    AggiornaRapportoLavoroPresenzeCommand.Dispose();
                    PresenzeRapportoLavoroPresenzeCommand.Dispose();
                    OrariRapportoLavoroPresenzeCommand.Dispose();
                    ImportRapportoLavoroPresenzeCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportiLavoroPresenzePresenze":
                    AggiornaRapportoLavoroPresenzePresenzeCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportiLavoroPresenzeOrari":
                    AggiornaRapportoLavoroPresenzeOrariCommand.Dispose();
                    break;

                case "RapportiLavoro.UCRapportoLavoroNote":
                    NuovaNotaCommand.Dispose();
                    AggiornaNotaCommand.Dispose();
                    CancellaNotaCommand.Dispose();
                    break;
            }
        }

        /// <summary>
        /// Creates a new DelegateCommand for every command of the given control and assigns it to
        /// the matching property. Each command binds an action to a predicate that decides whether
        /// it can run. It uses the same type-name strings as DisabilitaCommand, so the two lists
        /// must stay in step when a control is added or renamed.
        /// </summary>
        private void AbilitaCommand(UserControl uccorrente)
        {
            switch (uccorrente.GetType().ToString())
            {
                case "RapportiLavoro.UCRapportoLavoroPrincipale":
                case "RapportiLavoro.UCRapportiLavoroAltriDati":
                case "RapportiLavoro.UCRapportiLavoroAltriDati2":
                case "RapportiLavoro.UCRapportoLavoroTFR":
                case "RapportiLavoro.UCRapportiLavoroInpdap":
                    AggiornaRapportoCommand = new DelegateCommand(o => AggiornaRapportoLavoro(), o => AbilitaAggiornaRapportoCommand());
                    CancellaRapportoCommand = new DelegateCommand(o => CancellaRapportoLavoro(), o => AbilitaCancellaRapportoCommand());
                    // Only the main control receives a back-reference to this view model. The
                    // other four controls in this case get the commands but no model assignment.
                    if (uccorrente is UCRapportoLavoroPrincipale)
                    {
                        ((UCRapportoLavoroPrincipale)uccorrente).model = this;
                    }
                    break;

                case "RapportiLavoro.UCRapportiLavoroFamiliari":
                    AggiornaFamiliariCommand = new DelegateCommand(o => AggiornaFamiliare(), o => AbilitaAggiornaFamiliariCommand());
                    CancellaFamiliariCommand = new DelegateCommand(o => CancellaFamiliare(), o => AbilitaCancellaFamiliariCommad());
                    // Commands built with the predicate o => true are always enabled, whatever the
                    // current selection.
                    NuovoFamiliariCommand = new DelegateCommand(o => NuovoFamiliare(), o => true);
                    NuovoDatiAnnualiCommand = new DelegateCommand(o => NuovoDatiAnnuali(), o => true);
                    DuplicaDatiAnnualiCommand = new DelegateCommand(o => DuplicaDatiAnnuali(), o => AbilitaDuplicaDatiAnnualiCommad());
                    CancellaDatiAnnualiCommand = new DelegateCommand(o => CancellaDatiAnnuali(), o => AbilitaCancellaDatiAnnualiCommad());
                    RedditiCommand = new DelegateCommand(o => MostraRedditi(), o => true);
                    AggiornaDatiAnnualiCommand = new DelegateCommand(o => AggiornaDatiAnnuali(), o => AbilitaAggiornaDatiAnnualiCommand());
                    StampaAssegniCommand = new DelegateCommand(o => StampaAssegni(), o => AbilitaStampaAssegniCommand());
                    RicalcoloAnfCommand = new DelegateCommand(o => GestioneRicalcoloAnf(), o => true);
                    ANF43Command = new DelegateCommand(o => GestioneANF43(), o => true);
                    DatiANFCommand = new DelegateCommand(o => GestioneDatiANF(), o => true);
                    // This command is created here but has no matching Dispose in
                    // DisabilitaCommand's family case.
                    RateoRicalcoloAnfCommand = new DelegateCommand(o => RateoRicalcoloAnf(), o => CanRateoRicalcoloAnf());
                    StampaDetrazioniCommand = new DelegateCommand(o => StampaDetrazioni(), o => true);
                    break;

                case "RapportiLavoro.UCRapportiLavoroVarianti":
                    AggiornaAttivitaCommand = new DelegateCommand(o => AggiornaAttivita(), o => AbilitaAggiornaAttivitaCommand());
                    NuovoAttivitaCommand = new DelegateCommand(o => NuovoAttivita(), o => true);
                    // Transformation and secondment reuse the duplicate predicate, so they are
                    // enabled only when the current activity exists and its Id is not 0.
                    UnilavTrasfCommand = new DelegateCommand(o => TrasformazioneUnilav(), o => AbilitaDuplicaAttivitaCommand());
                    DistaccoCommand = new DelegateCommand(o => DistaccoUnilav(), o => AbilitaDuplicaAttivitaCommand());
                    DuplicaAttivitaCommand = new DelegateCommand(o => DuplicaAttivita(), o => AbilitaDuplicaAttivitaCommand());
                    CancellaAttivitaCommand = new DelegateCommand(o => CancellaAttivita(), o => AbilitaCancellaAttivitaCommand());
                    AggiungiElementoCommand = new DelegateCommand(o => AggiungiElemento(), o => true);
                    CancellaElementoCommand = new DelegateCommand(o => CancellaElemento(), o => AbilitaCancellaElementoCommand());
                    AggiungiEnteCommand = new DelegateCommand(o => AggiungiEnte(), o => AbilitaAggiungiEnte());
                    CancellaEnteCommand = new DelegateCommand(o => CancellaEnte(), o => AbilitaCancellaEnteCommand());
                    break;

                case "RapportiLavoro.UCRapportiPrecedenti":
                    NuovoPrecedentiCommand = new DelegateCommand(o => NuovoPrecedenti(), o => AbilitaNuovoPrecedentiCommand());
                    ImportaPrecedentiCommand = new DelegateCommand(o => ImportaPrecedenti(), o => AbilitaImportaPrecedentiCommand());
                    AggiornaPrecedentiCommand = new DelegateCommand(o => AggiornaPrecedenti(), o => AbilitaAggiornaPrecedentiCommand());
                    CancellaPrecedentiCommand = new DelegateCommand(o => CancellaPrecedenti(), o => AbilitaCancellaPrecedentiCommand());
                    break;

                case "RapportiLavoro.UCRapportoLavoroRatei":
                    NuovoRateoCommand = new DelegateCommand(o => NuovoRateo(), o => AbilitaNuovoRateoCommand());
                    AggiornaRateoCommand = new DelegateCommand(o => AggiornaRateo(), o => AbilitaAggiornaRateoCommand());
                    CancellaRateoCommand = new DelegateCommand(o => CancellaRateo(), o => AbilitaCancellaRateoCommand());
                    break;

                case "RapportiLavoro.UCRapportoLavoroArretratiINPS":
                    NuovoArretratoCommand = new DelegateCommand(o => NuovoArretrato(), o => AbilitaNuovoArretratoCommand());
                    AggiornaArretratoCommand = new DelegateCommand(o => AggiornaArretrato(), o => AbilitaAggiornaArretratoCommand());
                    CancellaArretratoCommand = new DelegateCommand(o => CancellaArretrato(), o => AbilitaCancellaArretratoCommand());
                    break;

                case "RapportiLavoro.UCDatiAnnuali":
                    NuovoDatoAnnualeCommand = new DelegateCommand(o => NuovoDatoAnnuale(), o => AbilitaNuovoDatoAnnualeCommand());
                    AggiornaDatoAnnualeCommand = new DelegateCommand(o => AggiornaDatoAnnuale(), o => AbilitaAggiornaDatoAnnualeCommand());
                    CancellaDatoAnnualeCommand = new DelegateCommand(o => CancellaDatoAnnuale(), o => AbilitaCancellaDatoAnnualeCommand());
                    break;

                case "RapportiLavoro.UCAssistenzaFiscale":
                    Nuovo730Command = new DelegateCommand(o => NuovoAssistenzaFiscale(), o => true);
                    Aggiorna730Command = new DelegateCommand(o => AggiornaAssistenzaFiscale(), o => AbilitaAggiorna730Command());
                    Cancella730Command = new DelegateCommand(o => CancellaAssistenzaFiscale(), o => AbilitaCancella730Command());
                    break;

                case "RapportiLavoro.UCRapportoLavoroOneri":
                    AggiornaOnereCommand = new DelegateCommand(o => AggiornaOnere(), o => AbilitaAggiornaOnereCommand());
                    CancellaOnereCommand = new DelegateCommand(o => CancellaOnere(), o => AbilitaCancellaOnereCommand());
                    NuoviOneriCommand = new DelegateCommand(o => NuoviOneri(), o => AbilitaNuoviOneriCommand());
                    CancellaOneriCommand = new DelegateCommand(o => CancellaOneri(), o => AbilitaCancellaOneriCommand());
                    break;

                case "RapportiLavoro.UCRapportiLavoroPresenze":
                    AggiornaRapportoLavoroPresenzeCommand = new DelegateCommand(o => AggiornaRapportoLavoroPresenze(), o => true);
                    // Presences, schedules and import share one predicate, so they are always
                    // enabled or disabled together.
                    PresenzeRapportoLavoroPresenzeCommand = new DelegateCommand(o => PresenzeRapportoLavoroPresenze(), o => CanPresenzeRapportoLavoroPresenze());
                    OrariRapportoLavoroPresenzeCommand = new DelegateCommand(o => OrariRapportoLavoroPresenze(), o => CanPresenzeRapportoLavoroPresenze());
                    ImportRapportoLavoroPresenzeCommand = new DelegateCommand(o => ImportRapportoLavoroPresenze(), o => CanPresenzeRapportoLavoroPresenze());
                    break;

                case "RapportiLavoro.UCRapportiLavoroPresenzePresenze":
                    AggiornaRapportoLavoroPresenzePresenzeCommand = new DelegateCommand(o => AggiornaRapportoLavoroPresenzePresenze(), o => true);
                    break;

                case "RapportiLavoro.UCRapportiLavoroPresenzeOrari":
                    AggiornaRapportoLavoroPresenzeOrariCommand = new DelegateCommand(o => AggiornaRapportoLavoroPresenzeOrari(), o => true);
                    break;

                case "RapportiLavoro.UCRapportoLavoroNote":
                    // New, update and delete use the same predicate with opposite signs. When
                    // CanNuovaNota is true, only New is enabled; when it is false, only Update and
                    // Delete are.
                    NuovaNotaCommand = new DelegateCommand(o => NuovaNota(), o => CanNuovaNota());
                    AggiornaNotaCommand = new DelegateCommand(o => AggiornaNota(), o => !CanNuovaNota());
                    CancellaNotaCommand = new DelegateCommand(o => CancellaNota(), o => !CanNuovaNota());
                    break;
            }
        }

        #endregion

        /// <summary>
        /// Shows uccorrente in the central body, reusing a cached control of the same type when one
        /// exists. For example, if an instance of the notes control is already in ListaUCCentrali,
        /// uccorrente is swapped for it, so its earlier state is shown rather than the new
        /// instance.
        /// </summary>
        private void MostraUC()
        {
            bool Trovato = false;
            foreach (UserControl UCDett in ListaUCCentrali)
            {
                // The comparison is on exact runtime type, so the cache holds at most one control
                // per type through this method.
                if (UCDett.GetType() == uccorrente.GetType())
                {
                    uccorrente = UCDett;
                    Trovato = true;
                    break;
                }
            }

            // A control type seen for the first time is stored, so later calls with the same type
            // reuse this instance.
            if (!Trovato)
            {
                ListaUCCentrali.Add(uccorrente);
            }
            // The control is added to CorpoUC's children without removing anything already there.
            UCRapporto.CorpoUC.Children.Add(uccorrente);
        }

        /// <summary>
        /// Filter predicate for ListaRapportiView. It returns false for a null item. Otherwise it
        /// returns the outcome of whichever of the two filters below are set, and true when neither
        /// is.
        /// </summary>
        private bool ListaRapportiViewFiltro(object item)
        {
            bool Show = true;

            // The direct cast throws for an item that is not a Dipendente. The null check below
            // covers only a null item.
            Dipendente dip = (Dipendente)item;

            if (dip == null)
                return false;

            // Both strings are upper-cased before Contains, so "ros" matches a name stored as
            // "ROSSI".
            if (!string.IsNullOrEmpty(FiltroRapporti))
                Show = dip.DatiAnagrafici.RagionprineVane.ToUpper().Contains(FiltroRapporti.ToUpper());
            // This is an exact string comparison with the progressive's ToString form. For
            // example, "3" matches progressive 3, but "03" does not match it.
            if (!string.IsNullOrEmpty(FiltroProgressivoRapporti))
                Show = dip.RapportiLavoro.FirstOrDefault(x => x.ProgressivoAssunzione.ToString() == FiltroProgressivoRapporti) != null;

            return Show;
        }

        #region Comandi anche della ricerca dipendente

        #region Ricerca Dipendente

        /// <summary>
        /// Opens the company search dialog and returns the company it yields. The dialog is kept in
        /// the ricercaazienda field.
        /// </summary>
        public Aziende GetAzienda()
        {
            ricercaazienda = new WPFRicercaAzienda();
            return ricercaazienda.ShowDialog();
        }

        /// <summary>
        /// Lets the user pick a company and makes it the current one globally. The company id and
        /// name go into InfoGlobali, then users are refreshed through CambioAziendaProvider, and
        /// finally the company is set as AziendaFiltro.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda RicercaAziendaFiltro = new WPFRicercaAzienda();
            Aziende Azienda = RicercaAziendaFiltro.ShowDialog();
            // When the dialog yields no company, the current company, the users and the filter are
            // all left unchanged.
            if (Azienda == null) return;
            // The company id is narrowed to short to fit IdAziendaCorrente. An Id above 32767
            // would not keep bridator value.
            InfoGlobali.IdAziendaCorrente = (short)Azienda.Id;
            InfoGlobali.AziendaCorrente = Azienda.RagionprineVane;

            // Users are refreshed only after the global id and name change, so AggiornaUtenti runs
            // with the new company already current.
            CambioAziendaProvider cambioAzienda = new CambioAziendaProvider();

            cambioAzienda.AggiornaUtenti();
            AziendaFiltro = Azienda;
        }

        /// <summary>
        /// Reloads Anagrafiche for the current company using the activity, status and in-force
        /// filters, with a reference date equal to the last day of the current month.
        /// </summary>
        public void CaricaDati()
        {
            int Mese;
            int Anno;

            // Mese and Anno receive the current period from InfoGlobali and feed the date built
            // below.
            Libreria.InfoGlobali.MeseAnnoCorrente(out Mese, out Anno, true);

            DateTime DataFine;
            // The end of the month is the first day of the next month minus one day. For month 4,
            // the start moves to the first of month 5, and stepping back one day gives day 30 of
            // month 4. This also covers month 12 and leap years.
            DateTime TmoDataInizio = new DateTime(Anno, Mese, 1);
            TmoDataInizio = TmoDataInizio.AddMonths(1);
            DataFine = TmoDataInizio.AddDays(-1);

            // IdAziendaCorrente is nullable and read through .Value, so a current company must be
            // set before this call, or it throws InvalidOperationException.
            Anagrafiche = provider.CaricaDati(InfoGlobali.IdAziendaCorrente.Value, InForzaAllaDataFiltro, StatoFiltro, FiltroAttivita, DataFine);
        }

        /// <summary>
        /// Requires DipendenteCorrente to be set. Bridator DatiAnagrafici is dereferenced without a
        /// check.
        /// </summary>
        private void CancellaAnagrafica()
        {
            provider.CancellaAnagrafica(DipendenteCorrente.DatiAnagrafici);
        }

        #region Caricamento Tabelle

        /// <summary>
        /// Returns the address-type table as loaded by the provider.
        /// </summary>
        public ObservableCollection<Tabelle> GetTipiIndirizzi()
        {
            return provider.GetTipiIndirizzi();
        }

        #endregion

        #endregion

        #endregion

        /// <summary>
        /// Assigning the predicate makes the view run every item through ListaRapportiViewFiltro.
        /// It must be called again only if the view itself is replaced.
        /// </summary>
        internal void ApplicaFiltri()
        {
            ListaRapportiView.Filter = ListaRapportiViewFiltro;
        }

        #region Variabili DelegateCommand di classe PageRapportoLavoro dove ci sono anche i bottoni di navigazione

        /// <summary>
        /// Command properties with private setters, so only this view model can swap an instance.
        /// Many of them are replaced each time AbilitaCommand runs for their control.
        /// </summary>
        public DelegateCommand StampaANFCommand { get; private set; }
        public DelegateCommand EsciStampaANFCommand { get; private set; }
        public DelegateCommand EsciStampaDetrazioniCommand { get; private set; }
        public DelegateCommand StampaTutteDetrazioniCommand { get; private set; }

        public DelegateCommand NuovoDatoAnnualeCommand { get; private set; }
        public DelegateCommand AggiornaDatoAnnualeCommand { get; private set; }
        public DelegateCommand CancellaDatoAnnualeCommand { get; private set; }

        /// <summary>
        /// These two are shared by the main, other-data, TFR and Inpdap controls.
        /// </summary>
        public DelegateCommand AggiornaRapportoCommand { get; private set; }
        public DelegateCommand CancellaRapportoCommand { get; private set; }

        public DelegateCommand EsciPageCommand { get; private set; }
        public DelegateCommand CambiaPageCommand { get; private set; }
        public DelegateCommand NuovoRapportoCommand { get; private set; }
        public DelegateCommand StoricoProrogheCommand { get; private set; }

        public DelegateCommand RicercaComuneFamiliariCommand { get; private set; }
        public DelegateCommand AggiornaFamiliariCommand { get; private set; }
        public DelegateCommand CancellaFamiliariCommand { get; private set; }
        public DelegateCommand NuovoFamiliariCommand { get; private set; }
        public DelegateCommand StampaAssegniCommand { get; private set; }
        public DelegateCommand StampaDetrazioniCommand { get; private set; }
        public DelegateCommand NuovoDatiAnnualiCommand { get; private set; }
        public DelegateCommand DuplicaDatiAnnualiCommand { get; private set; }
        public DelegateCommand CancellaDatiAnnualiCommand { get; private set; }
        public DelegateCommand AggiornaDatiAnnualiCommand { get; private set; }
        public DelegateCommand RedditiCommand { get; private set; }

        public DelegateCommand NuovoAttivitaCommand { get; private set; }
        public DelegateCommand UnilavTrasfCommand { get; private set; }
        public DelegateCommand DistaccoCommand { get; private set; }
        public DelegateCommand AggiornaAttivitaCommand { get; private set; }
        public DelegateCommand DuplicaAttivitaCommand { get; private set; }
        public DelegateCommand CancellaAttivitaCommand { get; private set; }
        public DelegateCommand AggiungiElementoCommand { get; private set; }
        public DelegateCommand CancellaElementoCommand { get; private set; }

        public DelegateCommand NuovoPrecedentiCommand { get; private set; }
        public DelegateCommand ImportaPrecedentiCommand { get; private set; }
        public DelegateCommand AggiornaPrecedentiCommand { get; private set; }
        public DelegateCommand CancellaPrecedentiCommand { get; private set; }

        public DelegateCommand NuovoRateoCommand { get; private set; }
        public DelegateCommand AggiornaRateoCommand { get; private set; }
        public DelegateCommand CancellaRateoCommand { get; private set; }

        public DelegateCommand NuovoArretratoCommand { get; private set; }
        public DelegateCommand AggiornaArretratoCommand { get; private set; }
        public DelegateCommand CancellaArretratoCommand { get; private set; }

        public DelegateCommand AggiungiUnilavCommand { get; private set; }
        public DelegateCommand SvuotaUnilavCommand { get; private set; }

        public DelegateCommand CaricaImportiExtraCommand { get; private set; }
        public DelegateCommand AggiornaImportiExtraCommand { get; private set; }
        public DelegateCommand EsciImportiExtraCommand { get; private set; }

        public DelegateCommand FileUnilavCommand { get; private set; }
        public DelegateCommand CaricaPerDataUnilavCommand { get; private set; }
        public DelegateCommand EsciPageUnilavCommand { get; private set; }

        public DelegateCommand AggiungiEnteCommand { get; private set; }
        public DelegateCommand CancellaEnteCommand { get; private set; }

        public DelegateCommand Nuovo730Command { get; private set; }
        public DelegateCommand Aggiorna730Command { get; private set; }
        public DelegateCommand Cancella730Command { get; private set; }

        public DelegateCommand AggiornaOnereCommand { get; private set; }
        public DelegateCommand CancellaOnereCommand { get; private set; }
        public DelegateCommand NuoviOneriCommand { get; private set; }
        public DelegateCommand CancellaOneriCommand { get; private set; }
        public DelegateCommand RicalcoloAnfCommand { get; private set; }
        public DelegateCommand RateoRicalcoloAnfCommand { get; private set; }

        public DelegateCommand AggiornaRapportoLavoroPresenzeCommand { get; private set; }
        public DelegateCommand PresenzeRapportoLavoroPresenzeCommand { get; private set; }
        public DelegateCommand OrariRapportoLavoroPresenzeCommand { get; private set; }
        public DelegateCommand ImportRapportoLavoroPresenzeCommand { get; private set; }

        public DelegateCommand AggiornaRapportoLavoroPresenzePresenzeCommand { get; private set; }
        public DelegateCommand AggiornaRapportoLavoroPresenzeOrariCommand { get; private set; }

        public DelegateCommand EsciPageRapportiRicercaCommand { get; private set; }

        public DelegateCommand EsciPageSceltaTfrCommand { get; private set; }

        public DelegateCommand ANF43Command { get; private set; }
        public DelegateCommand DatiANFCommand { get; private set; }

        public DelegateCommand NuovaNotaCommand { get; private set; }
        public DelegateCommand AggiornaNotaCommand { get; private set; }
        public DelegateCommand CancellaNotaCommand { get; private set; }
        #endregion

        #region Enable Disable Comandi

        #region Azienda
        /// <summary>
        /// Updating an activity needs a current activity with all five of these set: relationship
        /// id, qualification id, pay type, contract and company activity. If any is 0 or null, the
        /// command is disabled.
        /// </summary>
        private bool AbilitaAggiornaAttivitaCommand()
        {
            if (AttivitaCorrente == null) return false;

            if (AttivitaCorrente.IdRapportoLavoro == 0 ||
                    AttivitaCorrente.IdQualifica == 0 ||
                    AttivitaCorrente.TipoRetribuzione == null ||
                    AttivitaCorrente.Contratto == null ||
                    AttivitaCorrente.AziendeAttivita == null)
                return false;

            return true;
        }
        #endregion

        #region DatoAnnuale

        /// <summary>
        /// A new annual record can be created only while a relationship is selected.
        /// </summary>
        private bool AbilitaNuovoDatoAnnualeCommand()
        {
            return RapportoCorrente != null;
        }

        /// <summary>
        /// Updating needs a selected annual record whose relationship id and year are both
        /// non-zero. For example, a record with Anno 0 stays disabled even if its Id is set.
        /// </summary>
        private bool AbilitaAggiornaDatoAnnualeCommand()
        {
            if (RapportoDatoAnnualeCorrente == null)
                return false;

            if (RapportoDatoAnnualeCorrente.IdRapportoLavoro == 0 || RapportoDatoAnnualeCorrente.Anno == 0)
                return false;

            return true;
        }

        /// <summary>
        /// Deletion checks only Id, so a record with a non-zero Id can be deletable while update
        /// stays disabled because Anno is 0.
        /// </summary>
        private bool AbilitaCancellaDatoAnnualeCommand()
        {
            if (RapportoDatoAnnualeCorrente == null) return false;

            return RapportoDatoAnnualeCorrente.Id != 0;
        }
        #endregion



        #region Attivita

        /// <summary>
        /// Duplicate, Unilav transformation and secondment all depend on this check. They need a
        /// current activity whose Id is not 0.
        /// </summary>
        private bool AbilitaDuplicaAttivitaCommand()
        {
            if (AttivitaCorrente == null) return false;

            return AttivitaCorrente.Id != 0;
        }

        /// <summary>
        /// It makes the same check as duplicate: delete is enabled only for a current activity with
        /// a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaAttivitaCommand()
        {
            if (AttivitaCorrente == null) return false;

            return AttivitaCorrente.Id != 0;
        }
        #endregion

        #region Rapporto
        /// <summary>
        /// Saving a relationship is governed by its own IsValid flag. With no relationship
        /// selected, it is disabled.
        /// </summary>
        private bool AbilitaAggiornaRapportoCommand()
        {
            if (RapportoCorrente == null) return false;
            return RapportoCorrente.IsValid;
        }

        /// <summary>
        /// Deleting needs a selected relationship whose Id is not 0.
        /// </summary>
        private bool AbilitaCancellaRapportoCommand()
        {
            if (RapportoCorrente == null) return false;

            return RapportoCorrente.Id != 0;
        }
        #endregion

        #region Precedenti
        /// <summary>
        /// A previous relationship can be added only while an employee is selected.
        /// </summary>
        private bool AbilitaNuovoPrecedentiCommand()
        {
            return DipendenteCorrente != null;
        }

        /// <summary>
        /// Import is always enabled, whatever the selection.
        /// </summary>
        private bool AbilitaImportaPrecedentiCommand()
        {
            return true;
        }

        /// <summary>
        /// Update follows the record's IsValid, and delete, below, follows a non-zero Id. This
        /// split between validity for saving and a non-zero Id for deleting repeats for accruals
        /// and INPS arrears.
        /// </summary>
        private bool AbilitaAggiornaPrecedentiCommand()
        {
            if (RapportoPrecedenteCorrente == null) return false;

            return RapportoPrecedenteCorrente.IsValid;
        }

        private bool AbilitaCancellaPrecedentiCommand()
        {
            if (RapportoPrecedenteCorrente == null) return false;

            return RapportoPrecedenteCorrente.Id != 0;
        }

        #endregion

        #region Ratei
        /// <summary>
        /// A new accrual needs a selected employee. Update and delete depend on RateoCorrente.
        /// </summary>
        private bool AbilitaNuovoRateoCommand()
        {
            return DipendenteCorrente != null;
        }

        private bool AbilitaAggiornaRateoCommand()
        {
            if (RateoCorrente == null) return false;

            return RateoCorrente.IsValid;
        }

        private bool AbilitaCancellaRateoCommand()
        {
            if (RateoCorrente == null) return false;

            return RateoCorrente.Id != 0;
        }

        #endregion

        #region Arretrato
        /// <summary>
        /// A new arrear needs a selected employee. Update and delete depend on InfoaggCorrente.
        /// </summary>
        private bool AbilitaNuovoArretratoCommand()
        {
            return DipendenteCorrente != null;
        }

        private bool AbilitaAggiornaArretratoCommand()
        {
            if (InfoaggCorrente == null) return false;

            return InfoaggCorrente.IsValid;
        }

        private bool AbilitaCancellaArretratoCommand()
        {
            if (InfoaggCorrente == null) return false;

            return InfoaggCorrente.Id != 0;
        }
        #endregion

        #region Tab Famiglia

        /// <summary>
        /// Creating a relationship is enabled only while an employee is selected.
        /// </summary>
        private bool AbilitaNuovoRapportoCommand()
        {
            return DipendenteCorrente != null;
        }


        /// <summary>
        /// A family member can be saved only when bridator personal data pass validation and a
        /// relationship is chosen. A member with no personal data object is never savable.
        /// </summary>
        private bool AbilitaAggiornaFamiliariCommand()
        {
            if (FamiliareCorrente == null || FamiliareCorrente.DatiAnagrafici == null)
                return false;

            if (FamiliareCorrente.DatiAnagrafici.IsValid && FamiliareCorrente.Relazione != null)
                return true;

            return false;
        }

        #endregion

        #endregion

    }
}
