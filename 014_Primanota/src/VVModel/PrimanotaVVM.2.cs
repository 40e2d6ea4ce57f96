/*
 * Builds the journal-entry view-model, wiring its two user controls to this instance and filling
 * the lookup lists their combo boxes use. Some lists are fixed pairs of code and description;
 * others are loaded through GestoreTabelle, ArchiviProvider and the injected provider. The
 * constructor then loads the current company and its tables, sets up the company and activity
 * through ImpostaAzienda, ControlloAttivita, CalcoloEsercizio and SceltaAttivita, and finally
 * queues the list read. The flags swRichiamoEsterno, swPdc and swEsercizio decide which of these
 * steps run.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Funzioni;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using LibreriaMagazzino.Articoli;
using LibreriaMagazzino.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using Primanota.DataAccess;
using Primanota.Model;
using Primanota.VVModel;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Order matters here. Both user controls are created before ImpostaAzienda, because the
        /// activity steps reach UCPN.cmbAttivita. swPdc is set true so that ImpostaAzienda does its
        /// work on this first call.
        /// </summary>
        public PrimanotaVVM(PrimanotaProvider provider)
        {
            swRichiamoEsterno = false;
            this.provider = provider;
            swPdc = true;
            UCPN = new UCPrimanota(this);
            swPannello = false;
            UCPNG = new UCPrimanotaGestione(this);
            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaCompetenzaIVA = new ObservableCollection<Tabelle>();
            // The first entry has a null code and description, so the combo can show no choice.
            ListaCompetenzaIVA.Add(new Tabelle { Codice = null, Descrizione = null });
            ListaCompetenzaIVA.Add(new Tabelle { Codice = "A", Descrizione = "Attuale" });
            ListaCompetenzaIVA.Add(new Tabelle { Codice = "P", Descrizione = "Precedente" });
            ListaCompetenzaIVA.Add(new Tabelle { Codice = "T", Descrizione = "Autotrasporto" });
            ListaCompetenzaIVA.Add(new Tabelle { Codice = "Z", Descrizione = "Presso terzi" });
            ListaTributi = new ObservableCollection<Tabelle>();
            ListaTributi.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTributi.Add(new Tabelle { Codice = "1040", Descrizione = "1040" });
            ListaTributi.Add(new Tabelle { Codice = "1038", Descrizione = "1038" });
            ListaBlackList = new ObservableCollection<Tabelle>();
            ListaBlackList.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaBlackList.Add(new Tabelle { Codice = "S", Descrizione = "Servizi" });
            ListaBlackList.Add(new Tabelle { Codice = "B", Descrizione = "Beni" });
            ListaRatei = new ObservableCollection<Tabelle>();
            ListaRatei.Add(new Tabelle { Codice = "A", Descrizione = "Anticipata" });
            ListaRatei.Add(new Tabelle { Codice = "P", Descrizione = "Posticipata" });
            // Document types with Sottotipo "F" are excluded. The next line re-sorts the rest by
            // code, replacing the ID order asked for here.
            ListaTipoDocumento = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle(TipoTabella.TipoDocumento, OrdineTabelle.ID, ValoreNullo.Permesso).Where(x => x.Sottotipo != "F"));
            ListaTipoDocumento = new ObservableCollection<Tabelle>(ListaTipoDocumento.OrderBy(x => x.Codice));
            ListaRegistriIva = GestoreTabelle.GetTabelle(TipoTabella.RegistrazioniIva, ValoreNullo.Vietato, "I");
            ListaTipoConto = GestoreTabelle.GetTabelle(TipoTabella.TipologiaContoCliFor, ValoreNullo.Permesso);
            ListaTipiPagamento = GestoreTabelle.GetTabelle(TipoTabella.TipiPagamenti);
            ListaCausali770 = GestoreTabelle.GetTabelle(TipoTabella.CausaleCollegata, OrdineTabelle.DESCRIZIONE);
            ListaTipiEffetti = GestoreTabelle.GetTabelle(TipoTabella.TipiPagamenti, ValoreNullo.Vietato);
            ListaTipiCespiti = GestoreTabelle.GetTabelle(TipoTabella.TipiCespiti, ValoreNullo.Vietato);
            ListaBeneMinore516 = new ObservableCollection<Tabelle>();
            ListaBeneMinore516.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaBeneMinore516.Add(new Tabelle { Codice = "C", Descrizione = "Ammortamento coefficienti" });
            ListaBeneMinore516.Add(new Tabelle { Codice = "S", Descrizione = "Inserimento nei costi (non ammortizzabile)" });
            ListaBeneMinore516.Add(new Tabelle { Codice = "A", Descrizione = "Ammortamento nell'anno" });
            ListaTipiMovimenti = GestoreTabelle.GetTabelle(TipoTabella.Cespiti_TipoMovimento, ValoreNullo.Vietato);
            // Each pass drops one movement code, nine in all. The result is the same in any order.
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "FO"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "FA"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "ND"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "AC"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "MV"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "PV"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "NC"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "VE"));
            ListaTipiMovimenti = new ObservableCollection<Tabelle>(ListaTipiMovimenti.Where(x => x.Codice != "PE"));
            ListaNoleggio = new ObservableCollection<Tabelle>();
            // This list marks its empty entry with an empty string rather than the null code used
            // by the other lists.
            ListaNoleggio.Add(new Tabelle { Codice = "", Descrizione = "" });
            ListaNoleggio.Add(new Tabelle { Codice = "A", Descrizione = "Autovettura" });
            ListaNoleggio.Add(new Tabelle { Codice = "B", Descrizione = "Caraven" });
            ListaNoleggio.Add(new Tabelle { Codice = "C", Descrizione = "Altri veicoli" });
            ListaNoleggio.Add(new Tabelle { Codice = "D", Descrizione = "Unità da diporto" });
            ListaNoleggio.Add(new Tabelle { Codice = "E", Descrizione = "Aeromobili" });
            ListaTipoInvio = new ObservableCollection<Tabelle>();
            ListaTipoInvio.Add(new Tabelle { Codice = "T", Descrizione = "Test" });
            ListaTipoInvio.Add(new Tabelle { Codice = "D", Descrizione = "Definitivo" });
            ListaTipiRicercaAnagrafica = GestoreTabelle.GetTabelle(TipoTabella.TipiRicercaAnagrafica, OrdineTabelle.CODICE, ValoreNullo.Vietato);
            // FirstOrDefault leaves TipoRicercaAnagrafica null when the global code is not in the
            // list.
            TipoRicercaAnagrafica = ListaTipiRicercaAnagrafica.FirstOrDefault(x => x.Codice == InfoGlobali.TipoRicercaAnagrafica);
            // First throws InvalidOperationException if the list has no "C" entry.
            if (InfoGlobali.TipoRicercaAnagrafica == "C") TipoRicercaAnagrafica = ListaTipiRicercaAnagrafica.First(x => x.Codice == "C");
            ListaSettoriAttivita = provider.LeggiSettoriAttivita();
            // swRichiamoEsterno was set false above, so the company is always read here, from
            // IdAziendaCorrente.Value. This happens before LetturaTabelle, which reads
            // AziendaCorrente.StrutturaBilancio.
            if (!swRichiamoEsterno) AziendaCorrente = provider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);
            LetturaTabelle();
            // Set before ImpostaAzienda so that SceltaAttivita takes the branch that builds the
            // asset list, not the reset branch.
            swEsercizio = true;
            ImpostaAzienda();
            swEsci = false;
            // The date, causal and account filter values are reset to 0 or null before the first
            // LeggiListaPN call.
            AnnoDataRegistrazione = 0;
            AnnoDataDocumento = 0;
            MeseDataDocumento = 0;
            IdCausaleFiltro = null;
            TipoContoFiltro = null;
            IdContoFiltro = null;
            swFE = false;
            swFineLetturaPN = true;
            LeggiListaPN();
        }
        /// <summary>
        /// Reloads every lookup list from its source. It needs AziendaCorrente to be non-null,
        /// because the customer and supplier list is read for the company's balance structure. The
        /// constructor and RiletturaTabelle both call it.
        /// </summary>
        internal void LetturaTabelle()
        {
            ListaCondizioniPagamento = provider.GetCondizioniPagamento();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
            ListaCausali = ArchiviProvider.GetCausali(false);
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaCespitiGruppi = provider.LeggiCespitiGruppi();
            ListaCespitiVoci = provider.LeggiCespitiVoci();
            ListaVociRaccordi = provider.LeggiCespitiRaccordi();
        }
        /// <summary>
        /// Refreshes the general accounting settings, then the tables, then the list. LeggiListaPN
        /// only queues the read, so the message box does not wait for that read to finish.
        /// </summary>
        internal void RiletturaTabelle()
        {
            DgContabilita = ArchiviProvider.GetDgContabilita();
            LetturaTabelle();
            LeggiListaPN();
            MessageBox.Show("Rilettura tabelle terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        /// <summary>
        /// Does nothing when swRichiamoEsterno is set or swPdc is false.
        /// </summary>
        public void ImpostaAzienda()
        {
            if (!swRichiamoEsterno && swPdc)
            {
                // With no current company, a search dialog lets the user choose one. If it is
                // cancelled, the method returns and no activity is set.
                if (InfoGlobali.IdAziendaCorrente.IsNullOrZero())
                {
                    WPFRicercaAzienda sceltaazienda = new WPFRicercaAzienda();
                    GestioneAnagrafica.Model.Aziende idazienda = sceltaazienda.ShowDialog();
                    if (idazienda == null) return;
                    InfoGlobali.IdAziendaCorrente = (short)idazienda.Id;
                    InfoGlobali.AziendaCorrente = idazienda.RagionprineVane;
                    CambioAziendaProvider cambioaz = new CambioAziendaProvider();
                    cambioaz.AggiornaUtenti();
                }
                // Without a balance structure the page is closed. An empty activity is assigned,
                // and swPdc is set false so later calls skip this method entirely.
                if (AziendaCorrente.StrutturaBilancio.IsNullOrZero())
                {
                    MessageBox.Show("Manca struttura bilancio su azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    AttivitaCorrente = new Aziendeattivita();
                    swPdc = false;
                    InfoGlobali.ChiudiPagina("Primanota");
                }
                else
                {
                    Dati770Azienda = provider.GetDati770(AziendaCorrente.IdAnagrafica);
                    ListaAttivita = provider.CaricaAttivita(AziendaCorrente);
                    // Picks the activity with the lowest code. First throws if CaricaAttivita
                    // returns no activities.
                    AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).Select(dati => dati).First();
                    ControlloAttivita();
                    // With a single activity there is nothing to choose, so the combo is disabled.
                    if (ListaAttivita.Count() == 1) UCPN.cmbAttivita.IsEnabled = false;
                    swRichiamoEsterno = false;
                }
            }
        }
        /// <summary>
        /// Takes the year from EsercizioPrimaNota when it is set and non-zero, otherwise from the
        /// company's current year. For example, EsercizioPrimaNota 0 or null with EsercizioCorrente
        /// 2 gives EsercizioFiltro 2. IdCausaleCollegata is also reset to 0.
        /// </summary>
        private void CalcoloEsercizio()
        {
            IdCausaleCollegata = 0;
            if (!DgContabilita.EsercizioPrimaNota.IsNullOrZero()) EsercizioFiltro = DgContabilita.EsercizioPrimaNota.Value;
            else EsercizioFiltro = AziendaCorrente.EsercizioCorrente.Value;
        }
        /// <summary>
        /// Runs the year setup, the CtrEsercizio("A") check and the activity step, in that order,
        /// for the current activity. With no activity, it only moves focus to the activity combo.
        /// </summary>
        internal void ControlloAttivita()
        {
            if (AttivitaCorrente != null)
            {
                CalcoloEsercizio();
                CtrEsercizio("A");
                SceltaAttivita();
            }
            else
            {
                UCPN.cmbAttivita.Focus();
            }
        }
        /// <summary>
        /// When swEsercizio is false, the activity is reset to the lowest-coded one and checked
        /// again, and only then is swEsercizio set true. Otherwise the asset entries for the
        /// activity are rebuilt.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (!swEsercizio)
            {
                AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).Select(dati => dati).First();
                ControlloAttivita();
                UCPN.cmbAttivita.SelectedItem = AttivitaCorrente;
                UCPN.cmbAttivita.Focus();
                swEsercizio = true;
            }
            else
            {
                // The list is recreated on each call. It stays empty unless the activity has both
                // a non-zero CespitiGruppo and a non-zero CespitiSpecie.
                ListaCespitiGruppiVoci = new ObservableCollection<Cespitigruppi>();
                if (!(AttivitaCorrente.CespitiGruppo.IsNullOrZero()) && !(AttivitaCorrente.CespitiSpecie.IsNullOrZero()))
                {
                    // Keeps groups of Tipo "V" that sit under the activity's species and have an
                    // IdVoce.
                    foreach (var itemv in ListaCespitiGruppi.Where(x => x.Tipo == "V" && x.IdParent == AttivitaCorrente.CespitiSpecie && x.IdVoce != null))
                    {
                        // First throws if no entry in ListaCespitiVoci has this IdVoce. The code
                        // and description are written onto the shared group object itself, so
                        // ListaCespitiGruppi sees the change too.
                        Cespitivoci voce = ListaCespitiVoci.Where(dati => dati.Id == itemv.IdVoce).First();
                        itemv.Codice = voce.Codice;
                        itemv.Descrizione = voce.Descrizione;
                        ListaCespitiGruppiVoci.Add(itemv);
                    }
                }
            }
        }
        /// <summary>
        /// Skipped during an external call or when no company is selected.
        /// </summary>
        public void LeggiListaPN()
        {
            if (!swRichiamoEsterno && !InfoGlobali.IdAziendaCorrente.IsNullOrZero())
            {
                // FromCurrentSynchronizationContext needs a synchronization context, so callers,
                // the constructor included, must run on the UI thread. LetturaListaPN is then
                // queued to run on that same thread rather than on a pool thread.
                TaskScheduler uiScheduler = TaskScheduler.FromCurrentSynchronizationContext();
                Task.Factory.StartNew(LetturaListaPN, CancellationToken.None, TaskCreationOptions.None, uiScheduler);
            }
        }
        private ContextMenu popupcontocodice = new ContextMenu();
    }
}
