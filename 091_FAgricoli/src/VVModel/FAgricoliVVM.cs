/*
 * Holds the working state of a module that manages employee month records, presences, net pay
 * lists and certifications for a selected company, month and year, and exposes the commands and
 * panel handlers that act on that state. Pages are shown by pushing user controls onto ListaUC
 * through InfoPage and passing this object along; the button panel is collapsed while a sub page
 * is open and rebuilt when Esci returns to UCFAgricoliVisualizza. Data comes from the
 * FAgricoliProvider given to the constructor. Most handlers load a collection for AziendaCorrente,
 * MeseCorrente and AnnoCorrente, then either wrap it in a default collection view whose Filter
 * predicate is reassigned whenever a filter property changes, or send it to ElsatixRepo with an
 * .rdlc template and an "Intestazione" header parameter. Export and import run on their own
 * threads, write fixed-width text or parse it by column, and report progress through RigaStato.
 */
using System;
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Data;
using GestioneAnagrafica.DataAccess;
using Main;
using GestioneAnagrafica;
using FAgricoli.DataAccess;
using Microsoft.Win32;
using System.Threading;
using System.Linq;
using System.Collections.Generic;
using ListaNetti.DataAccess;
using ListaNetti.VVModel;


namespace FAgricoli.VVModel {
    /// <summary>
    /// Inherits from ZENRELORModel, which supplies the OnPropertyChanged used by every notifying
    /// setter below; each setter stores the value and then raises the notification with the
    /// property name written as a string, so renaming a property means changing that string too.
    /// </summary>
    public class FAgricoliVVM : ZENRELORModel {
        // Pannello search e bottoni su finestra main
        public PannelloBottoni Pannello { get; set; }
        //Comandi fissi
        public DelegateCommand AggiornaGiorniAgricoliCommand { get; private set; }
        public DelegateCommand CancellaGiorniAgricoliCommand { get; private set; }
        public DelegateCommand AggiornaDACommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaListaNettiCommand { get; private set; }
        public DelegateCommand CreaFileListaNettiCommand { get; private set; }
        public DelegateCommand DifferenzeListaNettiCommand { get; private set; }
        public DelegateCommand StampaTutteCerficazioniCommand { get; private set; }
        private string PannelloAttivo { get; set; }
        /// <summary>
        /// Navigation stack handed to InfoPage.VediPage and InfoPage.EsciPage; Esci peeks at its
        /// top. It is never created in this class, so it must be assigned from outside before any
        /// page is shown or Esci runs, and Peek on an empty stack throws.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        // Proprietà di uso comune

        private int mesecorrente;
        /// <summary>
        /// Month number used by the DM list, the cost and DMAG reports, record 31 of the export and
        /// the import checks; it goes straight into DateTime constructors, so a value outside 1-12
        /// throws there.
        /// </summary>
        public int MeseCorrente {
            get { return mesecorrente; }
            set {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private int annocorrente;
        public int AnnoCorrente {
            get { return annocorrente; }
            set {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        /// <summary>
        /// Must be set, normally through CaricaAzienda, before any panel, report, import or net pay
        /// action runs, because those read its Id, Codice, RagionprineVane or LIban without a null
        /// check.
        /// </summary>
        private Model.Aziende aziendacorrente;
        public Model.Aziende AziendaCorrente {
            get { return aziendacorrente; }
            set {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }
        /// <summary>
        /// All companies, loaded once in the constructor; CaricaAzienda searches this list by Id.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.Aziende> laziende;
        public System.Collections.ObjectModel.ObservableCollection<Model.Aziende> LAziende {
            get { return laziende; }
            set {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        /// <summary>
        /// This setter and the next two all reassign LDipendentiView.Filter to
        /// LDipendentiFiltroDati; assigning the Filter makes the view run the predicate over every
        /// item again, so the list updates at once. LDipendentiView must already exist when any of
        /// them is set.
        /// </summary>
        private string dipendentefiltro;
        public string DipendenteFiltro {
            get { return dipendentefiltro; }
            set {
                dipendentefiltro = value;
                LDipendentiView.Filter = LDipendentiFiltroDati;
                OnPropertyChanged("DipendenteFiltro");
            }
        }
        private string gruppofiltro;
        public string GruppoFiltro {
            get { return gruppofiltro; }
            set {
                gruppofiltro = value;
                LDipendentiView.Filter = LDipendentiFiltroDati;
                OnPropertyChanged("GruppoFiltro");
            }
        }

        /// <summary>
        /// When true, only employees whose Stato is exactly "In Forza" pass the DA and DM filter;
        /// RichiamoPannelloDipendentiDA switches it on after building the view.
        /// </summary>
        private bool swsoloinforzafiltro;
        public bool swSoloInForzaFiltro {
            get { return swsoloinforzafiltro; }
            set {
                swsoloinforzafiltro = value;
                LDipendentiView.Filter = LDipendentiFiltroDati;
                OnPropertyChanged("swSoloInForzaFiltro");
            }
        }
        private Model.Dipendente dipendentecorrente;
        public Model.Dipendente DipendenteCorrente {
            get { return dipendentecorrente; }
            set {
                dipendentecorrente = value;
                OnPropertyChanged("DipendenteCorrente");
            }
        }
        /// <summary>
        /// Replaced by each panel that loads employees and by the export thread; a view is tied to
        /// the instance it was built on, so replacing this list does not change what
        /// LDipendentiView shows until a panel builds a new view.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.Dipendente> ldipendenti;
        public System.Collections.ObjectModel.ObservableCollection<Model.Dipendente> LDipendenti {
            get { return ldipendenti; }
            set {
                ldipendenti = value;
                OnPropertyChanged("LDipendenti");
            }
        }
        /// <summary>
        /// Default view over LDipendenti, rebuilt each time a panel reloads the list. The DA and DM
        /// filter and the certification filter share it, and whichever filter property was set last
        /// decides which predicate is active.
        /// </summary>
        public System.ComponentModel.ICollectionView LDipendentiView;
        /// <summary>
        /// Holds the data of the last cost report; each cost report reloads it before printing.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.CostiAzienda> lcostiazienda;
        public System.Collections.ObjectModel.ObservableCollection<Model.CostiAzienda> LCostiAzienda {
            get { return lcostiazienda; }
            set {
                lcostiazienda = value;
                OnPropertyChanged("LCostiAzienda");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Model.ElencoDipendenti> lelencolavoratori;
        public System.Collections.ObjectModel.ObservableCollection<Model.ElencoDipendenti> LElencoLavoratori {
            get { return lelencolavoratori; }
            set {
                lelencolavoratori = value;
                OnPropertyChanged("LElencoLavoratori");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Model.GiorniDMAG> lelencogiornidmag;
        public System.Collections.ObjectModel.ObservableCollection<Model.GiorniDMAG> LElencoGiorniDMAG {
            get { return lelencogiornidmag; }
            set {
                lelencogiornidmag = value;
                OnPropertyChanged("LElencoGiorniDMAG");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Model.ElencoAssunzioni> lelencoassunzioni;
        public System.Collections.ObjectModel.ObservableCollection<Model.ElencoAssunzioni> LElencoAssunzioni {
            get { return lelencoassunzioni; }
            set {
                lelencoassunzioni = value;
                OnPropertyChanged("LElencoAssunzioni");
            }
        }
        /// <summary>
        /// Employee whose certification StampaCertificazione loads and prints.
        /// </summary>
        private Model.Dipendente dipendentecertificazionecorrente;
        public Model.Dipendente DipendenteCertificazioneCorrente {
            get { return dipendentecertificazionecorrente; }
            set {
                dipendentecertificazionecorrente = value;
                OnPropertyChanged("DipendenteCertificazioneCorrente");
            }
        }
        /// <summary>
        /// Setting this, or either date bound below, switches LDipendentiView to the certification
        /// predicate, replacing the DA and DM predicate if it was active.
        /// </summary>
        private string dipendentecertificazionefiltro;
        public string DipendenteCertificazioneFiltro {
            get { return dipendentecertificazionefiltro; }
            set {
                dipendentecertificazionefiltro = value;
                LDipendentiView.Filter = LDipendentiCertificazioniFiltroDati;
                OnPropertyChanged("DipendenteCertificazioneFiltro");
            }
        }
        private DateTime dalladatacertificazionefiltro;
        public DateTime DallaDataCertificazioneFiltro {
            get { return dalladatacertificazionefiltro; }
            set {
                dalladatacertificazionefiltro = value;
                LDipendentiView.Filter = LDipendentiCertificazioniFiltroDati;
                OnPropertyChanged("DallaDataCertificazioneFiltro");
            }
        }
        private DateTime alladatacertificazionefiltro;
        public DateTime AllaDataCertificazioneFiltro {
            get { return alladatacertificazionefiltro; }
            set {
                alladatacertificazionefiltro = value;
                LDipendentiView.Filter = LDipendentiCertificazioniFiltroDati;
                OnPropertyChanged("AllaDataCertificazioneFiltro");
            }
        }
        /// <summary>
        /// Issue date passed to the provider for every certification;
        /// RichiamoPannelloCertificazioni sets it to the current time.
        /// </summary>
        private DateTime dataemissionecertificazione;
        public DateTime DataEmissioneCertificazione {
            get { return dataemissionecertificazione; }
            set {
                dataemissionecertificazione = value;
                OnPropertyChanged("DataEmissioneCertificazione");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Model.GiorniAgricoli> lgiorniagricoli;
        public System.Collections.ObjectModel.ObservableCollection<Model.GiorniAgricoli> LGiorniAgricoli {
            get { return lgiorniagricoli; }
            set {
                lgiorniagricoli = value;
                OnPropertyChanged("LGiorniAgricoli");
            }
        }
        /// <summary>
        /// Month record edited on the DM detail page; a record with Id 0 has not been saved yet,
        /// and CanCancellaGiorniAgricoli refuses to delete it.
        /// </summary>
        private Model.GiorniAgricoli giorniagricolicorrente;
        public Model.GiorniAgricoli GiorniAgricoliCorrente {
            get { return giorniagricolicorrente; }
            set {
                giorniagricolicorrente = value;
                OnPropertyChanged("GiorniAgricoliCorrente");
            }
        }
        /// <summary>
        /// Rows of preformatted text built by VediGGDmagEff; each Tabelle carries only its
        /// Descrizione.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Tabelle> lgiornidmag;
        public System.Collections.ObjectModel.ObservableCollection<Tabelle> LGiorniDMAG {
            get { return lgiornidmag; }
            set {
                lgiornidmag = value;
                OnPropertyChanged("LGiorniDMAG");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Tabelle> lgiornieff;
        public System.Collections.ObjectModel.ObservableCollection<Tabelle> LGiorniEff {
            get { return lgiornieff; }
            set {
                lgiornieff = value;
                OnPropertyChanged("LGiorniEff");
            }
        }
        /// <summary>
        /// Set from DipendenteCorrente.GiustificativiAssenze when the detail page opens; it holds
        /// the same instance, not a copy made here.
        /// </summary>
        private System.Collections.Generic.IEnumerable<Model.GiustificativiAssenze> lgiustificativiassenze;
        public System.Collections.Generic.IEnumerable<Model.GiustificativiAssenze> LGiustificativiAssenze {
            get { return lgiustificativiassenze; }
            set {
                lgiustificativiassenze = value;
                OnPropertyChanged("LGiustificativiAssenze");
            }
        }
        /// <summary>
        /// Progress text written line by line by the export and import threads. The export clears
        /// it only after a run without errors; the import clears it once its try block has ended.
        /// </summary>
        private string rigastato;
        public string RigaStato {
            get { return rigastato; }
            set {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }
        /// <summary>
        /// Selected payment type for the net pay list. A null value, or one whose Id is null or
        /// zero, disables the payment filter, but CreaFileListaNetti still refuses to run when it
        /// is null.
        /// </summary>
        private Tabelle tipopagamentocorrenteln;
        public Tabelle TipoPagamentoCorrenteLN {
            get { return tipopagamentocorrenteln; }
            set {
                tipopagamentocorrenteln = value;
                LListaNettiView.Filter = LListaNettiFiltroDati;
                OnPropertyChanged("TipoPagamentoCorrenteLN");
            }
        }
        /// <summary>
        /// Name filter for the net pay list, compared in upper case against RagionprineVane.
        /// </summary>
        private string dipendentefiltroln;
        public string DipendenteFiltroLN {
            get { return dipendentefiltroln; }
            set {
                dipendentefiltroln = value;
                LListaNettiView.Filter = LListaNettiFiltroDati;
                OnPropertyChanged("DipendenteFiltroLN");
            }
        }
        private System.Collections.ObjectModel.ObservableCollection<Tabelle> listatipipagamenti;
        public System.Collections.ObjectModel.ObservableCollection<Tabelle> ListaTipiPagamenti {
            get { return listatipipagamenti; }
            set {
                listatipipagamenti = value;
                OnPropertyChanged("ListaTipiPagamenti");
            }
        }
        /// <summary>
        /// Source for the net pay page, the printout, the bank file and the differences report; the
        /// last three iterate this list directly, not LListaNettiView.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Model.ListaNetti> llistanetti;
        public System.Collections.ObjectModel.ObservableCollection<Model.ListaNetti> LListaNetti {
            get { return llistanetti; }
            set {
                llistanetti = value;
                OnPropertyChanged("LListaNetti");
            }
        }
        /// <summary>
        /// Created by RichiamoPannelloListaNetti; the two LN filter setters assign its Filter, so
        /// it must exist before either of them is set.
        /// </summary>
        public System.ComponentModel.ICollectionView LListaNettiView;
        /// <summary>
        /// Created fresh by CaricaDatiListaNetti, with the company's first IBAN already set, before
        /// every parameter dialog; NumeroAssegno, DataValuta and Iban are read from it once the
        /// dialog closes.
        /// </summary>
        public Model.ParametriListaNetti ParametriListaNetti {
            get { return parametrilistanetti; }
            set {
                parametrilistanetti = value;
                OnPropertyChanged("ParametriListaNetti");
            }
        }
        private Model.ParametriListaNetti parametrilistanetti;
        private FAgricoliProvider provider;
        /// <summary>
        /// Reads the current month and year from InfoGlobali, loads all companies and wires the
        /// commands. No employee list or view exists yet, so no filter property may be set before a
        /// panel has loaded one.
        /// </summary>
        public FAgricoliVVM(FAgricoliProvider provider) {
            this.provider = provider;
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            LAziende = provider.GetAziende();
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            AggiornaDACommand = new DelegateCommand(o => AggiornaDA(), o => true);
            AggiornaGiorniAgricoliCommand = new DelegateCommand(o => AggiornaGiorniAgricoli(), o => true);
            // The only command whose can-execute can return false; it stays disabled while
            // CanCancellaGiorniAgricoli says no.
            CancellaGiorniAgricoliCommand = new DelegateCommand(o => CancellaGiorniAgricoli(), o => CanCancellaGiorniAgricoli());
            StampaListaNettiCommand = new DelegateCommand(o => StampaListaNetti(), o => true);
            CreaFileListaNettiCommand = new DelegateCommand(o => CreaFileListaNetti(), o => true);
            DifferenzeListaNettiCommand = new DelegateCommand(o => DifferenzeListaNetti(), o => true);
            StampaTutteCerficazioniCommand = new DelegateCommand(o => StampaTutteCerficazioni(), o => true);
        }
        /// <summary>
        /// Asks InfoGlobali to close the page named "FAgricoli".
        /// </summary>
        private void ChiudiPage() {
            InfoGlobali.ChiudiPagina("FAgricoli");
        }
        /// <summary>
        /// Leaves the current page through InfoPage.EsciPage, then peeks at the top of ListaUC;
        /// when it is UCFAgricoliVisualizza the button panel is rebuilt, because opening a sub page
        /// collapses it.
        /// </summary>
        public void Esci() {
            InfoPage.EsciPage(ListaUC);
            if (ListaUC.Peek() is UCFAgricoliVisualizza) CreaPannelloFAgricoli();
        }

        /// <summary>
        /// Opens the month detail for DipendenteCorrente, which must be set; the record is looked
        /// up by IdRapportoLavoroVarianti together with the current year and month.
        /// </summary>
        public void VediPageUCFAgricoliDipendentiDMDettaglio() {
            // When no record exists for this month, a blank one is built with the relationship,
            // year and month already set. Bridator Id stays 0 until it is saved.
            GiorniAgricoliCorrente = provider.GetGiorniAgricoliDipedente(DipendenteCorrente.IdRapportoLavoroVarianti, AnnoCorrente, MeseCorrente);
            if (GiorniAgricoliCorrente == null) {
                GiorniAgricoliCorrente = new Model.GiorniAgricoli();
                GiorniAgricoliCorrente.IdRapportoLavoroVarianti = DipendenteCorrente.IdRapportoLavoroVarianti;
                GiorniAgricoliCorrente.Anno = (short)AnnoCorrente;
                GiorniAgricoliCorrente.Mese = (byte)MeseCorrente;
            }
            LGiustificativiAssenze = DipendenteCorrente.GiustificativiAssenze;
            // The year grid is built before the page is pushed, so the page opens with the totals
            // already filled in.
            VediGGDmagEff();
            // Collapsed here; Esci makes the panel visible again through CreaPannelloFAgricoli.
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCFAgricoliDipendentiDMDettaglio>(ListaUC, this);
        }
        /// <summary>
        /// Builds two parallel 17-row text grids for the current year: three month rows followed by
        /// a quarter subtotal, four times over, then a TOT. row. LGiorniDMAG shows GiorniDmag;
        /// LGiorniEff shows the GiorniRic and OreRic values. Both collections are replaced with new
        /// instances each time this runs, not cleared.
        /// </summary>
        private void VediGGDmagEff() {
            // Emissione dei dati giornalieri dmag ed efficenza 
            LGiorniDMAG = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
            int i = 0, mese = 0;
            int dmg = 0, rlm = 0, rlp = 0, dmgt = 0, rlmt = 0, rlpt = 0;
            string rgderrore = string.Empty;
            string rgwderrore1 = string.Empty;
            LGiorniDMAG = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
            LGiorniEff = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
            // k runs from 1 to 16. The values 4, 8, 12 and 16 emit subtotal rows 1T to 4T, and the
            // other twelve values advance mese from 1 to 12, so months 1-3 come before 1T, months
            // 4-6 before 2T, and so on.
            for (int k = 1; k < 17; k++) {
                // Subtotal row: the quarter number right-aligned in 5 characters, "T" padded to 5,
                // then the quarter sum in 2. Example: months 1-3 with 5, 6 and 7 DMAG days give "
                // 1T    18". The quarter counters are then reset so the next quarter starts from
                // 0.
                if (k % 4 == 0) {
                    i++;
                    rgderrore = i.ToString().PadLeft(5) + "T".PadRight(5);
                    rgderrore += string.Format("{0,2:N0}", dmg);
                    dmg = 0;
                    rgwderrore1 = i.ToString().PadLeft(5) + "T".PadRight(5);
                    rgwderrore1 += string.Format("{0,2:0}{1,4:0}", rlm, rlp);
                    rlm = 0;
                    rlp = 0;
                } else {
                    // Month row: the two-digit month padded to 10 characters. A value is appended
                    // only when its field has a value, so a month without data shows just its
                    // number.
                    mese += 1;
                    rgderrore = mese.ToString("00").PadRight(10);
                    rgwderrore1 = mese.ToString("00").PadRight(10);
                    if (GiorniAgricoliCorrente != null) {
                        // Reads from the employee's GiorniAgricoli collection, not from
                        // GiorniAgricoliCorrente. An edited record therefore shows only after it
                        // has replaced bridator entry in that collection.
                        var agricoli = DipendenteCorrente.GiorniAgricoli.FirstOrDefault(z => z.Anno == AnnoCorrente && z.Mese == mese);
                        if (agricoli != null) {
                            // Each value is added both to the quarter counter, reset at the next
                            // subtotal, and to the year counter printed in the TOT. row.
                            if (agricoli.GiorniDmag.HasValue) {
                                int valore = agricoli.GiorniDmag.Value;
                                rgderrore += string.Format("{0,2:N0}", valore);
                                dmgt += valore;
                                dmg += valore;
                            }
                            if (agricoli.Giorni.HasValue) {
                                int valore = agricoli.GiorniRic.Value;
                                rgwderrore1 += string.Format("{0,2:N0}", valore);
                                rlmt += valore;
                                rlm += valore;
                            }
                            if (agricoli.Ore.HasValue) {
                                int valore = agricoli.OreRic.Value;
                                rgwderrore1 += string.Format("{0,4:N0}", valore);
                                rlpt += valore;
                                rlp += valore;
                            }
                        }
                    }
                }
                LGiorniDMAG.Add(new Tabelle() { Descrizione = rgderrore });
                LGiorniEff.Add(new Tabelle() { Descrizione = rgwderrore1 });
            }
            // Year totals: "TOT." padded to 6, then the totals right-aligned in 3 (and in 4 for
            // hours). Example: 60 DMAG days give "TOT.   60".
            LGiorniDMAG.Add(new Tabelle() { Descrizione = "TOT.".PadRight(6) + string.Format("{0,3:0}", dmgt) });
            LGiorniEff.Add(new Tabelle() { Descrizione = "TOT.".PadRight(6) + string.Format("{0,3:N0}{1,4:0}", rlmt, rlpt) });
        }
        /// <summary>
        /// Opens the company search dialog and, if a company is chosen, stores its Id (narrowed to
        /// short) and RagionprineVane in InfoGlobali. AziendaCorrente of this object is left
        /// unchanged; CaricaAzienda sets it from LAziende.
        /// </summary>
        public void RicercaAziende() {
            WPFRicercaAzienda ricerca = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendaEstratta = ricerca.ShowDialog();
            if (aziendaEstratta == null) return;
            InfoGlobali.IdAziendaCorrente = (short)aziendaEstratta.Id;
            InfoGlobali.AziendaCorrente = aziendaEstratta.RagionprineVane;
        }
        /// <summary>
        /// Sets AziendaCorrente to null when no loaded company has that Id; every later handler
        /// that reads AziendaCorrente then throws.
        /// </summary>
        public void CaricaAzienda(short idAzienda) {
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }
        /// <summary>
        /// Passes the whole LDipendenti list to the provider, not only the rows visible through the
        /// filter.
        /// </summary>
        private void AggiornaDA() {
            provider.AggiornaDA(LDipendenti);
        }
        // Filtri per Dipendentiview
        private bool LDipendentiFiltroDati(object item) {
            // Predicate for LDipendentiView. An item passes only if it meets every active
            // condition: the group contains GruppoFiltro, Stato is "In Forza" while
            // swSoloInForzaFiltro is on, and the name contains DipendenteFiltro, all compared in
            // upper case. An empty filter string disables its condition, and an employee with no
            // group fails whenever a group filter is set.
            var dataitem = item as Model.Dipendente;
            if (dataitem == null) return false;
            if (!string.IsNullOrEmpty(GruppoFiltro)) {
                if (dataitem.FAgricoliGruppo == null || !dataitem.FAgricoliGruppo.ToUpper().Contains(GruppoFiltro.ToUpper())) return false;
            }
            if (swSoloInForzaFiltro) {
                if (dataitem.Stato != "In Forza") return false;
            }
            // The name check comes last and its result is returned directly, so it runs only for
            // items that passed the other checks.
            if (!string.IsNullOrEmpty(DipendenteFiltro))
                return dataitem.RagionprineVane.ToUpper().Contains(DipendenteFiltro.ToUpper());
            return true;
        }
        /// <summary>
        /// Saves the edited month, then replaces the entry with the same Id in the employee's
        /// GiorniAgricoli collection, or adds the record when none matches, so that VediGGDmagEff,
        /// which reads that collection, shows the new values.
        /// </summary>
        private void AggiornaGiorniAgricoli() {
            provider.AggiornaGiorniAgricoli(GiorniAgricoliCorrente, DipendenteCorrente);
            // The lookup runs after the provider call, so it matches on whatever Id the record
            // carries at that point.
            Model.GiorniAgricoli giorni = DipendenteCorrente.GiorniAgricoli.FirstOrDefault(z => z.Id == GiorniAgricoliCorrente.Id);
            if (giorni != null) DipendenteCorrente.GiorniAgricoli.Remove(giorni);
            DipendenteCorrente.GiorniAgricoli.Add(GiorniAgricoliCorrente);
            VediGGDmagEff();
        }
        /// <summary>
        /// Asks for confirmation with No as the default button. On Yes it deletes through the
        /// provider, removes the record from the employee's collection and leaves the detail page
        /// through Esci.
        /// </summary>
        private void CancellaGiorniAgricoli() {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) {
                return;
            }
            provider.CancellaGiorniAgricoli(GiorniAgricoliCorrente);
            DipendenteCorrente.GiorniAgricoli.Remove(GiorniAgricoliCorrente);
            Esci();
        }
        /// <summary>
        /// Allows deletion only of a record that exists and has a non-zero Id; the blank record
        /// made for a month without data has Id 0.
        /// </summary>
        public bool CanCancellaGiorniAgricoli() {
            if (GiorniAgricoliCorrente == null) return false;
            if (GiorniAgricoliCorrente.Id == 0) return false;
            return true;
        }
        // Filtri per dipendentiview
        private bool LDipendentiCertificazioniFiltroDati(object item) {
            // Keeps only employees whose DataLicenziamento is set, non-zero and inside
            // DallaDataCertificazioneFiltro to AllaDataCertificazioneFiltro, both ends included
            // and time of day counted, and then applies the upper-case name filter.
            var dataitem = item as Model.Dipendente;
            if (dataitem == null) return false;
            if (FunzioniNumeriche.IsNullOrZero(dataitem.DataLicenziamento)) return false;
            if (dataitem.DataLicenziamento.Value < DallaDataCertificazioneFiltro) return false;
            if (dataitem.DataLicenziamento.Value > AllaDataCertificazioneFiltro) return false;
            if (!string.IsNullOrEmpty(DipendenteCertificazioneFiltro))
                return dataitem.RagionprineVane.ToUpper().Contains(DipendenteCertificazioneFiltro.ToUpper());
            return true;
        }
        /// <summary>
        /// Loads the certification rows for the selected employee, the date range and the issue
        /// date, and shows them in a modal viewer with the FAgricoliCertificazioni.rdlc template.
        /// </summary>
        public void StampaCertificazione() {
            var listacertificazione = provider.GetCaricaCertificazione(DipendenteCertificazioneCorrente, DallaDataCertificazioneFiltro, AllaDataCertificazioneFiltro, DataEmissioneCertificazione);
            Main.ElsatixRepo vis = new Main.ElsatixRepo("FAgricoli", listacertificazione, "FAgricoliCertificazioni.rdlc");
            vis.ShowDialog();
        }
        /// <summary>
        /// Prints one report for every employee that passes the active filter of LDipendentiView,
        /// in view order. Each provider result is added by building a new collection from the
        /// previous rows followed by the new ones.
        /// </summary>
        private void StampaTutteCerficazioni() {
            var listacertificazionetotali = new System.Collections.ObjectModel.ObservableCollection<Model.Certificazione>();
            foreach (Model.Dipendente record in LDipendentiView) {
                var listacertificazione = provider.GetCaricaCertificazione(record, DallaDataCertificazioneFiltro, AllaDataCertificazioneFiltro, DataEmissioneCertificazione);
                listacertificazionetotali = new System.Collections.ObjectModel.ObservableCollection<Model.Certificazione>(listacertificazionetotali.Concat(listacertificazione));
            }
            Main.ElsatixRepo vis = new Main.ElsatixRepo("FAgricoli", listacertificazionetotali, "FAgricoliCertificazioni.rdlc");
            vis.ShowDialog();
        }
        // Pannelli
        public void CreaPannelloFAgricoli() {
            // Clears the panel, makes it visible if it was collapsed, adds three buttons wired to
            // the export, import and certification handlers, and resets BottoneAttivo to an empty
            // string.
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.AggiungiBottone("Esporta dati", RichiamoPannelloEsportazioni);
            Pannello.AggiungiBottone("Importa dati", RichiamoPannelloImportazioni);
            Pannello.AggiungiBottone("Certificazione", RichiamoPannelloCertificazioni);
            Pannello.BottoneAttivo = "";
        }
        /// <summary>
        /// Loads the DA employees of the current company, builds the view, shows the page and only
        /// then turns on swSoloInForzaFiltro, because that setter assigns the Filter on
        /// LDipendentiView, which must already exist.
        /// </summary>
        private void RichiamoPannelloDipendentiDA() {
            Pannello.Visibility = Visibility.Collapsed;
            LDipendenti = provider.GetDipendentiDA(AziendaCorrente.Id);
            LDipendentiView = CollectionViewSource.GetDefaultView(LDipendenti);
            InfoPage.VediPage<UCFAgricoliDipendentiDA>(ListaUC, this);
            swSoloInForzaFiltro = true;
        }
        /// <summary>
        /// Loads the employees of the company for the current month and year and shows the DM list.
        /// No filter property is set here, so the view shows every loaded employee until one of
        /// them changes.
        /// </summary>
        private void RichiamoPannelloDipendentiDM() {
            Pannello.Visibility = Visibility.Collapsed;
            LDipendenti = provider.GetDipendentiDM(AziendaCorrente.Id, MeseCorrente, AnnoCorrente);
            LDipendentiView = CollectionViewSource.GetDefaultView(LDipendenti);
            InfoPage.VediPage<UCFAgricoliDipendentiDM>(ListaUC, this);
        }
        /// <summary>
        /// Builds the report header from the company name, the month name and the year, loads the
        /// monthly costs and prints them ordered by ProgressivoAssunzione.
        /// </summary>
        private void RichiamoPannelloCostiMensili() {
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Costi mensili azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            LCostiAzienda = provider.GetDipendentiCosti(AziendaCorrente.Id, MeseCorrente, AnnoCorrente);
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("FAgricoli", LCostiAzienda.OrderBy(z => z.ProgressivoAssunzione), "FAgricoliCostiMensili.rdlc", listaparametri);
            stampa.ShowDialog();
        }
        /// <summary>
        /// Same steps as the monthly report, but passes 0 as the month and orders the rows by
        /// ProgressivoAssunzione and then by Mese; the header still names the current month.
        /// </summary>
        private void RichiamoPannelloCostiAnnuali() {
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Costi annuali azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            LCostiAzienda = provider.GetDipendentiCosti(AziendaCorrente.Id, 0, AnnoCorrente);
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("FAgricoli", LCostiAzienda.OrderBy(z => z.ProgressivoAssunzione).ThenBy(z => z.Mese), "FAgricoliCostiAnnuali.rdlc", listaparametri);
            stampa.ShowDialog();
        }
        /// <summary>
        /// Worker list loaded by company alone and printed ordered by RagionprineVane.
        /// </summary>
        private void RichiamoPannelloElenco() {
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Elenco lavoratori azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            LElencoLavoratori = provider.GetDipendentiElenco(AziendaCorrente.Id);
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("FAgricoli", LElencoLavoratori.OrderBy(z => z.RagionprineVane), "FAgricoliElencoLavoratori.rdlc", listaparametri);
            stampa.ShowDialog();
        }
        /// <summary>
        /// DMAG days loaded for the company and the year, printed ordered by ProgressivoAssunzione.
        /// </summary>
        private void RichiamoPannelloGiorniDMAG() {
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Giorni DMAG azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            LElencoGiorniDMAG = provider.GetDipendentiElencoGiorniDMAG(AziendaCorrente.Id, AnnoCorrente);
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("FAgricoli", LElencoGiorniDMAG.OrderBy(z => z.ProgressivoAssunzione), "FAgricoliElencoGiorniDMAG.rdlc", listaparametri);
            stampa.ShowDialog();
        }
        /// <summary>
        /// Hirings loaded for the company and the year, printed ordered by ProgressivoAssunzione.
        /// </summary>
        private void RichiamoPannelloAssunzioni() {
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Elenco assunzioni azienda " + AziendaCorrente.RagionprineVane + " Mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            LElencoAssunzioni = provider.GetDipendentiElencoAssunzioni(AziendaCorrente.Id, AnnoCorrente);
            Main.ElsatixRepo stampa = new Main.ElsatixRepo("FAgricoli", LElencoAssunzioni.OrderBy(z => z.ProgressivoAssunzione), "FAgricoliElencoAssunzioni.rdlc", listaparametri);
            stampa.ShowDialog();
        }
        /// <summary>
        /// Asks for a directory, starting from a Telematici\Fagricoli folder under the server and
        /// shared folder names kept in InfoGlobali; a null or empty choice stops here. The export
        /// then runs on a new thread so the calling thread is not held while the three files are
        /// written.
        /// </summary>
        private void RichiamoPannelloEsportazioni() {
            string nomedirectory = Libreria.Varie.SceltaDirectory(@"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Fagricoli");
            if (string.IsNullOrEmpty(nomedirectory)) return;
            Thread thread = new Thread(() => {
                EsportazioniThread(nomedirectory);
            });
            thread.Start();
        }
        /// <summary>
        /// Writes three fixed-width text files into nomedirectory: espoanag.txt with records 16 and
        /// 17, espogius.txt with records 21 and 22, and espocedo.txt with records 31 for the
        /// current month. Text fields are padded or cut by ControllaCaratteri, numbers are
        /// zero-padded, and dates come from ToShortDateString, so their form follows the current
        /// culture. Any exception stops the export with a message box, and files already written
        /// stay on disk.
        /// </summary>
        public void EsportazioniThread(string nomedirectory) {
            try {
                if (!System.IO.Directory.Exists(nomedirectory)) System.IO.Directory.CreateDirectory(nomedirectory);
                string nomefile = nomedirectory + "\\espoanag.txt";
                // The file is deleted first because the writer below opens in append mode; without
                // the delete a second export would add its lines after the old content.
                if (System.IO.File.Exists(nomefile))
                    System.IO.File.Delete(nomefile);
                LDipendenti = provider.GetDipendentiEsportazione();
                using (System.IO.StreamWriter sw = new System.IO.StreamWriter(nomefile, true)) {
                    var listadipendenti = new System.Collections.ObjectModel.ObservableCollection<Model.Dipendente>();
                    foreach (var record in LDipendenti) {
                        // Keeps only the first employee for each CodiceAzienda and CodiceFiscale
                        // pair, so record 16 is written once per person and company, while record
                        // 17 below still loops over the full LDipendenti list.
                        var recordLIstaDip = listadipendenti.FirstOrDefault(z => z.CodiceAzienda == record.CodiceAzienda && z.CodiceFiscale == record.CodiceFiscale);
                        if (recordLIstaDip == null) {
                            recordLIstaDip = new Model.Dipendente();
                            GestioneDB.CopiaProprieta(record, recordLIstaDip);
                            listadipendenti.Add(recordLIstaDip);
                        }
                    }

                    foreach (Model.Dipendente record in listadipendenti) {
                        RigaStato = "Tipo record 16 " + record.AnagraficaEsportazione.Cognome + " " + record.AnagraficaEsportazione.Nome;
                        System.Text.StringBuilder rigasb = new System.Text.StringBuilder();
                        // Record 16, in order: "16", company code (4), ProgressivoAssunzione (4,
                        // "0000" when null or zero), CodiceFiscale as is, Cognome 32, Nome 30,
                        // Indirizzo 30, residence town 23 and province 2, NumeroTelefono 12, birth
                        // town 30 and province 2, DataNascita, 10 blanks, 30 blanks, TipoPagamento
                        // 10, StatoCivile 1, Iban 27 and IdAnagrafica (6 digits).
                        rigasb.Append("16");
                        rigasb.Append(record.CodiceAzienda.ToString("0000"));
                        if (record.ProgressivoAssunzione.IsNullOrZero())
                            rigasb.Append("0000");
                        else
                            rigasb.Append(record.ProgressivoAssunzione.ToString("0000"));
                        rigasb.Append(record.CodiceFiscale);
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.Cognome, 32));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.Nome, 30));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.Indirizzo, 30));
                        // The residence town is matched by CodiceCatastale in
                        // RicercaComuneProvider.ListaComuni; when it is not found, 25 blanks keep
                        // the later columns in place.
                        var ok = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == record.Comune);
                        if (ok != null) {
                            rigasb.Append(ControllaCaratteri(ok.Descrizione, 23));
                            rigasb.Append(ControllaCaratteri(ok.Provincia, 2));
                        } else
                            rigasb.Append("".PadLeft(25));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.NumeroTelefono, 12));
                        // The birth town is looked up in the separate ListaComuniNascita list,
                        // with 32 blanks when it is absent.
                        ok = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(z => z.CodiceCatastale == record.AnagraficaEsportazione.ComuneNascita);
                        if (ok != null) {
                            rigasb.Append(ControllaCaratteri(ok.Descrizione, 30));
                            rigasb.Append(ControllaCaratteri(ok.Provincia, 2));
                        } else
                            rigasb.Append("".PadLeft(32));
                        // The 10 blanks match a dd/MM/yyyy date; a culture with a longer or
                        // shorter short date pattern changes the line length when a date is
                        // present.
                        if (!record.DataNascita.HasValue)
                            rigasb.Append("".PadLeft(10));
                        else
                            rigasb.Append(record.DataNascita.Value.ToShortDateString());
                        rigasb.Append("".PadLeft(10));
                        rigasb.Append("".PadLeft(30));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.TipoPagamento, 10));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.StatoCivile, 1));
                        rigasb.Append(ControllaCaratteri(record.AnagraficaEsportazione.Iban, 27));
                        // Six-digit zero padding, so IdAnagrafica 42 is written as "000042".
                        rigasb.Append(record.AnagraficaEsportazione.IdAnagrafica.ToString("000000"));
                        sw.WriteLine(rigasb);
                    }
                    foreach (Model.Dipendente record in LDipendenti) {
                        RigaStato = "Tipo record 17 " + record.AnagraficaEsportazione.Cognome + " " + record.AnagraficaEsportazione.Nome;
                        foreach (Model.RapportiLavoroVarianti rapporto in record.RapportiLavoroVarianti) {
                            System.Text.StringBuilder rigasb = new System.Text.StringBuilder();
                            // Record 17, written once per RapportiLavoroVarianti entry: "171",
                            // company (4), progressive (4), eight zeros, IdentificativoPresenze
                            // (4, "0000" when missing), DataAssunzione, DataTerminePrevista or 10
                            // blanks, DataLicenziamento or 10 blanks, Qualifica 3, Livello 4,
                            // CentroCosto 4, Mansioni 20, TipoAssunzione 1, one blank, "00",
                            // NumeroGiorni (3 digits, "000" when null or zero) and IdAnagrafica
                            // (6).
                            rigasb.Append("171");
                            rigasb.Append(record.CodiceAzienda.ToString("0000"));
                            if (record.ProgressivoAssunzione.IsNullOrZero())
                                rigasb.Append("0000");
                            else
                                rigasb.Append(record.ProgressivoAssunzione.ToString("0000"));
                            rigasb.Append("00000000");
                            if (!record.AnagraficaEsportazione.IdentificativoPresenze.HasValue)
                                rigasb.Append("0000");
                            else
                                rigasb.Append(record.AnagraficaEsportazione.IdentificativoPresenze.Value.ToString("0000"));
                            rigasb.Append(rapporto.DataAssunzione.ToShortDateString());
                            if (rapporto.DataTerminePrevista.IsNullOrZero())
                                rigasb.Append("".PadLeft(10));
                            else
                                rigasb.Append(rapporto.DataTerminePrevista.Value.ToShortDateString());
                            if (rapporto.DataLicenziamento.IsNullOrZero())
                                rigasb.Append("".PadLeft(10));
                            else
                                rigasb.Append(rapporto.DataLicenziamento.Value.ToShortDateString());
                            rigasb.Append(ControllaCaratteri(rapporto.Qualifica, 3));
                            rigasb.Append(ControllaCaratteri(rapporto.Livello, 4));
                            rigasb.Append(ControllaCaratteri(rapporto.CentroCosto, 4));
                            rigasb.Append(ControllaCaratteri(rapporto.Mansioni, 20));
                            rigasb.Append(ControllaCaratteri(rapporto.TipoAssunzione, 1));
                            rigasb.Append("".PadLeft(1));
                            rigasb.Append("00");
                            if (rapporto.NumeroGiorni.IsNullOrZero())
                                rigasb.Append("000");
                            else
                                rigasb.Append(rapporto.NumeroGiorni.Value.ToString("000"));
                            rigasb.Append(record.AnagraficaEsportazione.IdAnagrafica.ToString("000000"));
                            sw.WriteLine(rigasb);
                        }
                    }
                }
                nomefile = nomedirectory + "\\espogius.txt";
                if (System.IO.File.Exists(nomefile))
                    System.IO.File.Delete(nomefile);
                using (System.IO.StreamWriter sw = new System.IO.StreamWriter(nomefile, true)) {
                    // Record 21, one per table entry: "21", Codice 3, Descrizione 30.
                    var listatabelle = provider.GetTabellaGiustificativi();
                    foreach (Tabelle record in listatabelle) {
                        RigaStato = "Tipo record 21 ";
                        System.Text.StringBuilder rigasb = new System.Text.StringBuilder();
                        rigasb.Append("21");
                        rigasb.Append(ControllaCaratteri(record.Codice, 3));
                        rigasb.Append(ControllaCaratteri(record.Descrizione, 30));
                        sw.WriteLine(rigasb);
                    }

                    var listagiustificativi = new System.Collections.ObjectModel.ObservableCollection<Model.GiustificativiAssenze>();
                    listagiustificativi = provider.GetGiustificativiAssenze();
                    foreach (Model.GiustificativiAssenze record in listagiustificativi) {
                        RigaStato = "Tipo record 22 ";
                        System.Text.StringBuilder rigasb = new System.Text.StringBuilder();
                        // Record 22: "22", company (4), progressive (4), "00", DataInizio,
                        // DataFine, Tipo 3, Ore in the "000.00" format ("000.00" when null or
                        // zero) and IdAnagrafica (6).
                        rigasb.Append("22");
                        rigasb.Append(record.CodiceAzienda.ToString("0000"));
                        rigasb.Append(record.ProgressivoAssunzione.ToString("0000"));
                        rigasb.Append("00");
                        rigasb.Append(record.DataInizio.ToShortDateString());
                        rigasb.Append(record.DataFine.ToShortDateString());
                        rigasb.Append(ControllaCaratteri(record.Tipo, 3));
                        if (record.Ore.IsNullOrZero())
                            rigasb.Append("000.00");
                        else
                            rigasb.Append(record.Ore.Value.ToString("000.00"));
                        rigasb.Append(record.IdAnagrafica.ToString("000000"));
                        // Every dot in the finished line becomes a comma, not only the one in Ore:
                        // 8.5 hours formatted as "008.50" ends up as "008,50", and a date written
                        // with dots changes the same way.
                        rigasb.Replace(".", ",");
                        sw.WriteLine(rigasb);
                    }
                }
                nomefile = nomedirectory + "\\espocedo.txt";
                if (System.IO.File.Exists(nomefile))
                    System.IO.File.Delete(nomefile);
                using (System.IO.StreamWriter sw = new System.IO.StreamWriter(nomefile, true)) {
                    // Record 31: "31", company (4), ProgressivoAssunzione (4, so 7 becomes
                    // "0007"), AnnoCorrente (4), MeseCorrente (2), GiorniLavorati (2, "00" when
                    // null or zero), "00", Straordinario, Maggiorazione and IdAnagrafica (6).
                    var listacedolini = provider.GetCedolini(AnnoCorrente, MeseCorrente);
                    foreach (Model.Cedolini record in listacedolini) {
                        RigaStato = "Tipo record 31 " + record.ProgressivoAssunzione.ToString("0000");
                        System.Text.StringBuilder rigasb = new System.Text.StringBuilder();
                        rigasb.Append("31");
                        rigasb.Append(record.CodiceAzienda.ToString("0000"));
                        rigasb.Append(record.ProgressivoAssunzione.ToString("0000"));
                        rigasb.Append(AnnoCorrente.ToString("0000"));
                        rigasb.Append(MeseCorrente.ToString("00"));
                        if (record.GiorniLavorati.IsNullOrZero())
                            rigasb.Append("00");
                        else
                            rigasb.Append(record.GiorniLavorati.Value.ToString("00"));
                        rigasb.Append("00");
                        // An empty string writes 6 blanks. Otherwise the text goes out as is, with
                        // commas turned into dots, and bridator length is not adjusted.
                        if (record.Straordinario == string.Empty)
                            rigasb.Append("".PadLeft(6));
                        else
                            rigasb.Append(record.Straordinario.Replace(",", "."));
                        // Maggiorazione follows the same rule with 2 blanks. A null value in
                        // either field is not equal to string.Empty, so it reaches Replace and
                        // throws, which ends the export through the catch below.
                        if (record.Maggiorazione == string.Empty)
                            rigasb.Append("".PadLeft(2));
                        else
                            rigasb.Append(record.Maggiorazione.Replace(",", "."));
                        rigasb.Append(record.IdAnagrafica.ToString("000000"));
                        sw.WriteLine(rigasb);
                    }
                }
            } catch (Exception e) {
                // On any error the message is shown and the method returns before the closing
                // message, leaving RigaStato at its last progress text.
                MessageBox.Show(e.Message.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            RigaStato = string.Empty;
            MessageBox.Show("Fine esportazione");
        }
        /// <summary>
        /// Starts the import on a new thread; the file dialog is opened from that thread.
        /// </summary>
        private void RichiamoPannelloImportazioni() {
            Thread thread = new Thread(() => {
                ImportaPresenzeThread();
            });
            thread.Start();
        }
        /// <summary>
        /// Imports a presence file for AziendaCorrente, MeseCorrente and AnnoCorrente. The first
        /// line is read once to check the year, month and company; then every line is parsed by
        /// fixed columns, matched to an employee by IdAnagrafica and turned into a PresenzeImport
        /// with the codes that follow column 26. Saving happens once at the end, so an error on any
        /// line stops the import with nothing saved.
        /// </summary>
        public void ImportaPresenzeThread() {
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.DefaultExt = @"*.*";
            dlg.Filter = @"All documents (.)|*.*";
            var result = dlg.ShowDialog();
            // ShowDialog returns bool?, so only an explicit false stops here; a null result goes
            // on to the file check.
            if (result == false) return;
            if (!System.IO.File.Exists(dlg.FileName))
                return;
            // Month bounds: the first day, then the first day plus one month minus one day, which
            // gives day 30 for a 30-day month. Both bounds clamp the hiring and termination dates
            // below.
            var primogiornomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
            var ultimogiornomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ultimogiornomese = ultimogiornomese.AddMonths(1);
            ultimogiornomese = ultimogiornomese.AddDays(-1);
            // Both lists are loaded before the try block, so a provider error here is not caught
            // by the handler below.
            var listaPresenzeCodici = provider.GetCaricaPresenzecodici();
            var listaDipendenti = provider.GetDipendentiImportazione(AziendaCorrente.Id, primogiornomese);
            try {
                string rigaletta = string.Empty;
                int azienda;
                int identificativo;
                int anno;
                int mese;
                int giorno;
                decimal valore;
                int anno_mese_azie = 0;
                using (System.IO.StreamReader csv = new System.IO.StreamReader(dlg.FileName)) {
                    // The header check reads columns 0-3 as the company, 12-15 as the year and
                    // 16-17 as the month, from the first line only. An empty file gives a null
                    // line, and Substring then throws into the catch below.
                    rigaletta = csv.ReadLine();
                    azienda = Convert.ToInt32(rigaletta.Substring(0, 4));
                    anno_mese_azie = Convert.ToInt32(rigaletta.Substring(12, 4));
                    mese = Convert.ToInt32(rigaletta.Substring(16, 2));

                }
                // Both checks run before any line is parsed, so a file for another month or
                // company is rejected with a message and nothing is saved.
                if (anno_mese_azie != AnnoCorrente || mese != MeseCorrente) {
                    MessageBox.Show("Controllare se il file corrisponde al mese corrente",InfoGlobali.TitoloMessaggio);
                    return;
                }
                // The first four characters must equal the current company's Codice, not bridator Id.
                if (azienda != AziendaCorrente.Codice) {
                    MessageBox.Show("Controllare se il file corrisponde al azienda corrente",InfoGlobali.TitoloMessaggio);
                    return;
                }
                var listaPresenzeImport = new System.Collections.ObjectModel.ObservableCollection<Model.PresenzeImport>();
                decimal valore_presenza;
                string codicepresenza = string.Empty;
                using (var csv = new System.IO.StreamReader(dlg.FileName)) {
                    // Line layout: company 0-3, giorno 4-5, identificativo 6-11, year 12-15, month
                    // 16-17, a two-digit field at 18-19 read into anno, the value at 20-25, then
                    // repeating code groups from 26. A line shorter than 26 characters makes
                    // Substring throw and stops the import.
                    while (csv.Peek() >= 0) {
                        rigaletta = csv.ReadLine();
                        RigaStato = rigaletta;
                        azienda = Convert.ToInt32(rigaletta.Substring(0, 4));
                        giorno = Convert.ToInt32(rigaletta.Substring(4, 2));
                        identificativo = Convert.ToInt32(rigaletta.Substring(6, 6));
                        anno_mese_azie = Convert.ToInt32(rigaletta.Substring(12, 4));
                        mese = Convert.ToInt32(rigaletta.Substring(16, 2));
                        anno = Convert.ToInt32(rigaletta.Substring(18, 2));
                        valore = 0;
                        // The value has bridator integer part in columns 20-22 and bridator hundredths in
                        // columns 24-25. Column 23 is skipped. For example, "012" and "50" give 12
                        // + 50/100 = 12.50. If either part is blank, the value stays 0.
                        if(!string.IsNullOrEmpty(rigaletta.Substring(20, 3).Trim()) && !string.IsNullOrEmpty(rigaletta.Substring(24, 2).Trim()))
                            valore = Convert.ToDecimal(rigaletta.Substring(20, 3)) + Convert.ToDecimal(rigaletta.Substring(24, 2)) / 100;
                        // Lines with a zero company, identifier, year, month or anno field are
                        // skipped without a message, and so are lines whose identifier matches no
                        // employee loaded for the month.
                        if(azienda != 0 
                            && identificativo != 0
                            && anno != 0
                            && mese != 0 
                            && anno_mese_azie != 0){
                            var filtro = listaDipendenti.FirstOrDefault(z => z.IdAnagrafica ==identificativo);
                            if(filtro != null){
                                var presenzeimport = new Model.PresenzeImport();
                                presenzeimport.Dipendente = new Model.Dipendente();
                                presenzeimport.Dipendente.Id =filtro.Id;
                                // The hiring date is clamped up to the first day of the month and
                                // the termination date down to the last day, and a missing
                                // termination becomes the last day. Example: a hiring on day 10 of
                                // this month keeps day 10; one in an earlier month gives day 1.
                                presenzeimport.Dipendente.DataAssunzione = filtro.DataAssunzione > primogiornomese ? filtro.DataAssunzione : primogiornomese;
                                presenzeimport.Dipendente.DataLicenziamento = filtro.DataLicenziamento != null ? filtro.DataLicenziamento < ultimogiornomese ? filtro.DataLicenziamento :ultimogiornomese : ultimogiornomese;
                                // Takes the first Cedolino of the first employment variant that
                                // has any. An employee with none gives null from FirstOrDefault,
                                // the member access throws, and the catch ends the import without
                                // saving.
                                presenzeimport.IdCedolino = filtro.RapportiLavoroVarianti.Where(z => z.Cedolino.Count() > 0).FirstOrDefault()
                                        .Cedolino.FirstOrDefault().Id;
                                presenzeimport.PresenzaDettaglio = new Model.Presenze();
                                presenzeimport.PresenzaDettaglio.IdRapportiLavoro = presenzeimport.Dipendente.Id;
                                // The presence date is built from the year and month fields, with
                                // the value read from columns 18-19 into anno as its day; an
                                // impossible date throws here.
                                presenzeimport.PresenzaDettaglio.Data = new DateTime(anno_mese_azie,mese,anno);
                                presenzeimport.PresenzaDettaglio.Valore = valore;
                                presenzeimport.PresenzeCodici = new System.Collections.ObjectModel.ObservableCollection<Model.PresenzeGestioneCodici>();
                                // What follows column 26 is a run of 9-character groups: code (3),
                                // integer part (3), one skipped character, hundredths (2).
                                rigaletta = rigaletta.Substring(26, rigaletta.Length - 26);
                                if (rigaletta.Length > 0) {
                                    while (rigaletta.Length > 0) {
                                        valore_presenza = 0;
                                        codicepresenza = rigaletta.Substring(0, 3);
                                        // A group shorter than 9 characters keeps only bridator code,
                                        // with value 0, and ends the loop. Groups of exactly 9 go
                                        // through the first branch and leave an empty string.
                                        if (rigaletta.Length > 8) {
                                            // Example: the group "XYZ012 50" gives code "XYZ" and
                                            // 12 + 50/100 = 12.50; a blank integer part or blank
                                            // hundredths leave the value at 0.
                                            if(!string.IsNullOrEmpty(rigaletta.Substring(3, 3).Trim()) && !string.IsNullOrEmpty(rigaletta.Substring(7, 2).Trim()))
                                                valore_presenza = Convert.ToDecimal(rigaletta.Substring(3, 3)) + Convert.ToDecimal(rigaletta.Substring(7, 2)) / 100;
                                            rigaletta = rigaletta.Substring(9, rigaletta.Length - 9);
                                        } else
                                            rigaletta = "";
                                        // Codes are trimmed before the lookup; a code missing from
                                        // the presence code table is dropped, but the line itself
                                        // is still imported.
                                        var filtroP = listaPresenzeCodici.FirstOrDefault(z => z.Codice == codicepresenza.Trim());
                                        if(filtroP != null){
                                            var presenzecodici = new Model.PresenzeGestioneCodici();
                                            presenzecodici.CodicePresenza = filtroP;
                                            presenzecodici.Valore = valore_presenza;
                                            presenzeimport.PresenzeCodici.Add(presenzecodici);
                                        }
                                    }
                                }
                                listaPresenzeImport.Add(presenzeimport);
                            }
                        }
                    }
                }
                // The provider is called once with all parsed lines; when no line matched, nothing
                // is saved and no message appears.
                if (listaPresenzeImport.Count > 0) {
                    provider.AggiornaPresenzeImport(listaPresenzeImport);
                    MessageBox.Show("Fine acquisizione presenze",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                }
            } catch (Exception e) {
                // Shows the message of any parse or lookup error; because saving comes after
                // parsing, such a failure saves nothing.
                MessageBox.Show(e.Message.ToString(),InfoGlobali.TitoloMessaggio);
            }
            RigaStato = string.Empty;
        }
        /// <summary>
        /// Loads the payment types and the net pay list for the company, year and month, builds
        /// LListaNettiView and shows the page. The new view starts with no filter, even if
        /// TipoPagamentoCorrenteLN or DipendenteFiltroLN still hold values from an earlier visit.
        /// </summary>
        private void RichiamoPannelloListaNetti() {
            Pannello.Visibility = Visibility.Collapsed;
            ListaTipiPagamenti = provider.GetTipiPagamenti();
            LListaNetti = provider.GetListaNetti(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            LListaNettiView = CollectionViewSource.GetDefaultView(LListaNetti);
            InfoPage.VediPage<UCFAgricoliListaNetti>(ListaUC, this);
        }
        /// <summary>
        /// Shows the certification page over the DA employee list, sets the range to the whole
        /// current month and the issue date to now. Each date setter switches LDipendentiView to
        /// the certification predicate, so the list is filtered at once.
        /// </summary>
        private void RichiamoPannelloCertificazioni() {
            Pannello.Visibility = Visibility.Collapsed;
            LDipendenti = provider.GetDipendentiDA(AziendaCorrente.Id);
            LDipendentiView = CollectionViewSource.GetDefaultView(LDipendenti);
            InfoPage.VediPage<UCFAgricoliCertificazioni>(ListaUC, this);
            DallaDataCertificazioneFiltro = new DateTime(AnnoCorrente, MeseCorrente, 1);
            var ultimogiornomese = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ultimogiornomese = ultimogiornomese.AddMonths(1);
            ultimogiornomese = ultimogiornomese.AddDays(-1);
            AllaDataCertificazioneFiltro = ultimogiornomese;
            DataEmissioneCertificazione = DateTime.Now;
        }
        /// <summary>
        /// Returns text of exactly numerocaratteri characters: null gives all blanks, longer text
        /// is cut and shorter text is padded on the right. Example: ("ABCDE", 8) gives "ABCDE   ".
        /// </summary>
        private string ControllaCaratteri(string valore, int numerocaratteri) {
            if (valore == null) return "".PadRight(numerocaratteri);
            if (valore.Length > numerocaratteri) return valore.Substring(0, numerocaratteri);
            else return valore + "".PadRight(numerocaratteri - valore.Length);
        }

        // Filtri per Listanettiview
        private bool LListaNettiFiltroDati(object item) {
            // An item passes when no payment type is chosen (null, or an Id that is null or zero)
            // or when its AnagraficaEsportazione.TipoCBI equals the chosen Id, and, while a name
            // filter is set, when RagionprineVane contains it ignoring case.
            var dataitem = item as Model.ListaNetti;
            if (dataitem == null) return false;
            if (TipoPagamentoCorrenteLN != null && !TipoPagamentoCorrenteLN.Id.IsNullOrZero()) {
                if (dataitem.AnagraficaEsportazione.TipoCBI != TipoPagamentoCorrenteLN.Id) return false;
            }
            if (!string.IsNullOrEmpty(DipendenteFiltroLN))
                return dataitem.RagionprineVane.ToUpper().Contains(DipendenteFiltroLN.ToUpper());
            return true;
        }
        /// <summary>
        /// Builds the list through CaricaDatiListaNetti, which returns null after a message or a
        /// cancelled dialog, and prints it ordered by RagionprineVane with the ListaNetti.rdlc
        /// template.
        /// </summary>
        private void StampaListaNetti() {
            var listaStampa = CaricaDatiListaNetti();
            if (listaStampa == null) return;
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Lista netti a pagare azienda " + AziendaCorrente.RagionprineVane + " Mese di " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            var stam = new Main.ElsatixRepo("ListaNetti", listaStampa.OrderBy(z => z.RagionprineVane), "ListaNetti.rdlc", listaparametri);
            stam.ShowDialog();
        }
        /// <summary>
        /// Requires at least one company IBAN, opens the parameter dialog with the first IBAN
        /// preselected, then checks each LListaNetti row against the payment type and name
        /// conditions and copies the rows that pass into ListaNetti.Model rows. Rows whose chosen
        /// amount is null or zero are left out.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.ListaNetti> CaricaDatiListaNetti() {
            if (AziendaCorrente.LIban.Count() == 0) {
                MessageBox.Show("Attenzione bisogna inserire l'iban nei conti correnti dell'azienda.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return null;
            }
            ParametriListaNetti = new Model.ParametriListaNetti();
            ParametriListaNetti.Iban = AziendaCorrente.LIban.FirstOrDefault();
            WPFParametriListaNetti dialogo = new WPFParametriListaNetti(this);
            // A false result cancels; the values read next come from ParametriListaNetti after the
            // dialog closes.
            if (dialogo.ShowDialog() == false) return null;
            int assegno = ParametriListaNetti.NumeroAssegno;
            // NumeroAssegno picks the amount: 1 gives Assegno1, 2 gives Assegno2 and 3 gives
            // TotaleAssegno. Any other number returns null without a message.
            if (assegno < 1 || assegno > 3) return null;
            var listaStampa = new System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.ListaNetti>();
            foreach (Model.ListaNetti valore in LListaNetti) {
                bool okk = true;
                if (TipoPagamentoCorrenteLN != null && !TipoPagamentoCorrenteLN.Id.IsNullOrZero()) {
                    if (valore.AnagraficaEsportazione.TipoCBI != TipoPagamentoCorrenteLN.Id) okk = false;
                }
                if (!string.IsNullOrEmpty(DipendenteFiltroLN))
                    okk = valore.RagionprineVane.ToUpper().Contains(DipendenteFiltroLN.ToUpper());
                if (okk) {
                    ListaNetti.Model.ListaNetti newList = new ListaNetti.Model.ListaNetti();
                    newList.RagionprineVane = valore.RagionprineVane;
                    newList.CodiceFiscale = valore.CodiceFiscale;
                    newList.Iban = valore.AnagraficaEsportazione.Iban;
                    newList.TipoCBI = valore.AnagraficaEsportazione.TipoCBI;
                    switch (assegno) {
                        case 1:
                            newList.Netto = valore.Assegno1;
                            break;
                        case 2:
                            newList.Netto = valore.Assegno2;
                            break;
                        case 3:
                            newList.Netto = valore.TotaleAssegno;
                            break;
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(newList.Netto))
                        listaStampa.Add(newList);
                }
            }
            return listaStampa;
        }
        /// <summary>
        /// Builds the same list as the printout, then requires a payment type and hands the list to
        /// a new ListaNettiVVM set up with the payment type, the value date and the IBAN chosen in
        /// the dialog.
        /// </summary>
        private void CreaFileListaNetti() {
            var listaStampa = CaricaDatiListaNetti();
            if (listaStampa == null) return;
            if (TipoPagamentoCorrenteLN == null) {
                MessageBox.Show("Definire il tipo di pagamento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            var prov = new ListaNettiProvider();
            var listanetti = new ListaNettiVVM(prov);
            listanetti.ListaNettiUC = new ListaNetti.Model.ListaNettiUC();
            listanetti.ListaNettiUC.TipoPagamento = TipoPagamentoCorrenteLN;
            listanetti.ListaNettiUC.DataValuta = ParametriListaNetti.DataValuta;
            listanetti.ListaNettiUC.Iban = ParametriListaNetti.Iban;
            listanetti.ListaAttivita = new System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.Aziendeattivita>();
            listanetti.AziendaCorrente = new ListaNetti.Model.Aziende();
            // The company is copied into the ListaNetti model type, because that view model takes
            // bridator own Aziende class.
            GestioneDB.CopiaProprieta(AziendaCorrente, listanetti.AziendaCorrente);
            listanetti.CreaFileListaNetti(listaStampa,false);
        }

        /// <summary>
        /// Lists rows whose payslip net, rounded to 2 decimals, differs from Assegno1 rounded the
        /// same way, and prints that difference. Example: NettoCedolino 1250.456 and Assegno1 1200
        /// give 1250.46 - 1200.00 = 50.46. No parameter dialog is shown here.
        /// </summary>
        private void DifferenzeListaNetti() {
            var listaStampa = new System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.ListaNetti>();
            foreach (Model.ListaNetti valore in LListaNetti) {
                bool okk = true;
                if (TipoPagamentoCorrenteLN != null && !TipoPagamentoCorrenteLN.Id.IsNullOrZero()) {
                    if (valore.AnagraficaEsportazione.TipoCBI != TipoPagamentoCorrenteLN.Id) okk = false;
                }
                if (!string.IsNullOrEmpty(DipendenteFiltroLN))
                    okk = valore.RagionprineVane.ToUpper().Contains(DipendenteFiltroLN.ToUpper());
                // Equal rounded amounts exclude the row even when the payment type and name
                // conditions pass.
                if(Math.Round(valore.NettoCedolino,2) == Math.Round(valore.Assegno1,2)) okk = false;
                if (okk) {
                    ListaNetti.Model.ListaNetti newList = new ListaNetti.Model.ListaNetti();
                    newList.RagionprineVane = valore.RagionprineVane;
                    newList.Netto = Math.Round(valore.NettoCedolino,2) - Math.Round(valore.Assegno1,2);
                    if (!FunzioniNumeriche.IsNullOrZero(newList.Netto))
                        listaStampa.Add(newList);
                }
            }
            if (listaStampa == null) return;
            var listaparametri = new System.Collections.Generic.List<ParametriReport>();
            ParametriReport parametriReport = new ParametriReport();
            parametriReport.Nome = "Intestazione";
            parametriReport.Valore = "Lista netti a pagare differenze azienda "+ AziendaCorrente.RagionprineVane + " Mese di " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(parametriReport);
            var stam = new Main.ElsatixRepo("ListaNetti", listaStampa.OrderBy(z => z.RagionprineVane), "ListaNetti.rdlc", listaparametri);
            stam.ShowDialog();
        }
    }
}
