/*
 * Builds a net-pay screen's state and turns it into either a printed report or a bank payment
 * file. Company, period, activity, cost centre, payroll type and output options are held as
 * notifying properties, and the month, year and company setters reload the dependent lists. Stampa
 * fetches rows from the provider according to the print type, sorts and filters them, then hands
 * them to StampaListaNetti for reports or to CreaFileListaNetti for CSV, fixed-width or SEPA XML
 * files. The per-activity print runs as a dispatcher operation and restores the selected activity
 * when it completes. GestioneConti, CambiaIban, ResettaConti and AssociaConti move rows between
 * company bank accounts, and CalcolaTotaliIban keeps the per-account totals in step.
 */
using Controlli.Command;
using GestioneAnagrafica;
using ListaNetti.DataAccess;
using ListaNetti.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;

namespace ListaNetti.VVModel
{
    /// <summary>
    /// OnPropertyChanged is not declared in this class, so it comes from the base class; every
    /// setter below stores its value and then calls it.
    /// </summary>
    public class ListaNettiVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Bound in ImpostaCostruttore to ChiudiPage, with a can-execute predicate that always
        /// returns true.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }

        /// <summary>
        /// This class never assigns this stack; GestioneConti passes it as it stands to VediPage
        /// when it opens the account view.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Bound in ImpostaCostruttore to Stampa and always executable.
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }

        /// <summary>
        /// Assigned once in ImpostaCostruttore, before the month and year setters run, because
        /// those setters reach the provider through CaricaCedoliniTipi.
        /// </summary>
        ListaNetti.DataAccess.ListaNettiProvider provider;

        private bool swcalcoloesterno;
        /// <summary>
        /// When true, StampaListaNetti exports the report as a PDF to the shared server folder
        /// instead of opening the report dialog, and this check comes before the per-activity
        /// branch. Only the second constructor sets it.
        /// </summary>
        public bool swCalcoloEsterno
        {
            get { return swcalcoloesterno; }
            set
            {
                swcalcoloesterno = value;
                OnPropertyChanged("swCalcoloEsterno");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> centridicosto;
        /// <summary>
        /// Loaded from the provider as the last step of the constructor.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> CentriDiCosto
        {
            get { return centridicosto; }
            set
            {
                centridicosto = value;
                OnPropertyChanged("CentriDiCosto");
            }
        }


        private Libreria.GestioneTabelle.Tabelle centrocostofiltro;
        /// <summary>
        /// Passed to every provider list query. Its Descrizione is appended to the report heading
        /// only when the filter is not null and the description is not empty.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle CentroCostoFiltro
        {
            get { return centrocostofiltro; }
            set
            {
                centrocostofiltro = value;
                OnPropertyChanged("CentroCostoFiltro");
            }
        }


        private int mesecorrente;
        /// <summary>
        /// Changing the month reloads activities and payroll types. During construction the month
        /// is set first, while AnnoCorrente is still 0 and AziendaCorrente is null, so both reloads
        /// return early on that first assignment.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
                CaricaAttivita();
                CaricaCedoliniTipi();
            }
        }

        private int annocorrente;
        /// <summary>
        /// The constructor's assignment to this property comes after the month's, so it is the one
        /// that first loads the payroll types. Activities still wait for a company.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
                CaricaAttivita();
                CaricaCedoliniTipi();
            }
        }

        private DateTime? datainizio;
        /// <summary>
        /// Used only by the advance and assignment queries (print types 3 to 6). The plain net-pay
        /// query does not receive it.
        /// </summary>
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime? datafine;
        /// <summary>
        /// Paired with DataInizio and passed only to GetListaAcconti and GetListaCessioni.
        /// </summary>
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }


        private Aziende aziendacorrente;
        /// <summary>
        /// Activities and bank accounts are rebuilt before the change notification is raised.
        /// Payroll types are not reloaded here because they depend only on month and year.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                CaricaAttivita();
                OnPropertyChanged("AziendaCorrente");
            }
        }

        private ObservableCollection<Aziende> laziende;
        /// <summary>
        /// Loaded once at construction; CaricaAzienda looks the selected company up in this list by
        /// Id.
        /// </summary>
        public ObservableCollection<Aziende> LAziende
        {
            get { return laziende; }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }


        private Aziendeattivita attivitacorrente;
        /// <summary>
        /// When set, Stampa and GestioneConti keep only rows of this activity. When null, Stampa
        /// falls back to the ticked entries of ListaAttivita. CaricaAttivita clears it and selects
        /// the only activity when exactly one exists.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        /// <summary>
        /// Rows' IdAttivita values are looked up in this list when Stampa filters by ticked
        /// activities.
        /// </summary>
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        private ListaNettiUC listanettiuc;
        /// <summary>
        /// Option object read by every print and file path: print type and order, payment type,
        /// debit IBAN, value date, SEPA and 0401 switches, and whether paid rows are marked.
        /// </summary>
        public ListaNettiUC ListaNettiUC
        {
            get { return listanettiuc; }
            set
            {
                listanettiuc = value;
                OnPropertyChanged("ListaNettiUC");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipipagamenti;
        /// <summary>
        /// Payment types from the provider; the selected one ends up in ListaNettiUC.TipoPagamento
        /// and filters rows by Id.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiPagamenti
        {
            get { return listatipipagamenti; }
            set
            {
                listatipipagamenti = value;
                OnPropertyChanged("ListaTipiPagamenti");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
        /// <summary>
        /// Fixed entries built in the constructor. Stampa branches on their Id, and on whether the
        /// description starts with "Elenco" to choose report or file.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaordinestampa;
        /// <summary>
        /// Id 2 sorts by RagionprineVane and any other Id by ProgressivoAssunzione. Alphabetical is
        /// listed first, so it becomes the default.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdineStampa
        {
            get { return listaordinestampa; }
            set
            {
                listaordinestampa = value;
                OnPropertyChanged("ListaOrdineStampa");
            }
        }

        private ObservableCollection<Conticorrenti> listaiban;
        /// <summary>
        /// Copy of the company's LIban, rebuilt in CaricaAttivita. CalcolaTotaliIban writes a row
        /// count and an amount total into each account in it.
        /// </summary>
        public ObservableCollection<Conticorrenti> ListaIban
        {
            get { return listaiban; }
            set
            {
                listaiban = value;
                OnPropertyChanged("ListaIban");
            }
        }

        private Conticorrenti contocorrente;
        /// <summary>
        /// Account chosen by ResettaConti (the default one, else the first). ResettaConti and
        /// AssociaConti both use it to decide which rows go into ListaNetti.
        /// </summary>
        public Conticorrenti ContoCorrente
        {
            get { return contocorrente; }
            set
            {
                contocorrente = value;
                OnPropertyChanged("ContoCorrente");
            }
        }


        private Visibility visibilitaconti;
        /// <summary>
        /// Visible when the company has more than one account, and forced visible when LicenzaUso
        /// is "21".
        /// </summary>
        public Visibility VisibilitaConti
        {
            get { return visibilitaconti; }
            set
            {
                visibilitaconti = value;
                OnPropertyChanged("VisibilitaConti");
            }
        }

        private ObservableCollection<Conticorrenti> listaibancambio;
        /// <summary>
        /// Accounts offered by the change dialog, excluding the account the affected rows already
        /// use.
        /// </summary>
        public ObservableCollection<Conticorrenti> ListaIbanCambio
        {
            get { return listaibancambio; }
            set
            {
                listaibancambio = value;
                OnPropertyChanged("ListaIbanCambio");
            }
        }



        private Conticorrenti ibancambio;
        /// <summary>
        /// Target account picked in WPFCambiaIban, which receives this view-model. A null value
        /// cancels the change. CambiaIban fills it only when null, so an earlier choice carries
        /// over to the next call.
        /// </summary>
        public Conticorrenti IbanCambio
        {
            get { return ibancambio; }
            set
            {
                ibancambio = value;
                OnPropertyChanged("IbanCambio");
            }
        }

        public ObservableCollection<Cedolinitipi> listacedolinitipi;
        /// <summary>
        /// After loading, the first entry is the synthetic "TUTTI" item with Id 0, followed by the
        /// types for the period.
        /// </summary>
        public ObservableCollection<Cedolinitipi> ListaCedoliniTipi
        {
            get { return listacedolinitipi; }
            set
            {
                listacedolinitipi = value;
                OnPropertyChanged("ListaCedoliniTipi");
            }
        }

        private Cedolinitipi cedolinitipifiltro;
        /// <summary>
        /// Its Id goes to every provider list query. CaricaCedoliniTipi sets it before inserting
        /// "TUTTI", so the default is the first real type rather than "TUTTI".
        /// </summary>
        public Cedolinitipi CedoliniTipiFiltro
        {
            get { return cedolinitipifiltro; }
            set
            {
                cedolinitipifiltro = value;
                OnPropertyChanged("CedoliniTipiFiltro");
            }
        }

        /// <summary>
        /// Holds AttivitaCorrente while the per-activity loop overwrites it; SuddivisaCompletata
        /// puts it back.
        /// </summary>
        public Aziendeattivita oldattivita { get; set; }

        private ObservableCollection<ListaNetti.Model.ListaNetti> listanettitotale;
        /// <summary>
        /// Rows loaded by GestioneConti for the account view. Reassignments, resets and per-account
        /// totals all work on this collection.
        /// </summary>
        public ObservableCollection<ListaNetti.Model.ListaNetti> ListaNettiTotale
        {
            get { return listanettitotale; }
            set
            {
                listanettitotale = value;
                OnPropertyChanged("ListaNettiTotale");
            }
        }


        private ObservableCollection<ListaNetti.Model.ListaNetti> listanetti;
        /// <summary>
        /// Rows of ListaNettiTotale assigned to ContoCorrente's IBAN, sorted by name; rebuilt after
        /// a reset or a bulk reassignment.
        /// </summary>
        public ObservableCollection<ListaNetti.Model.ListaNetti> ListaNetti
        {
            get { return listanetti; }
            set
            {
                listanetti = value;
                OnPropertyChanged("ListaNetti");
            }
        }


        /// <summary>
        /// Leaves swCalcoloEsterno at its default of false, so reports open interactively.
        /// </summary>
        public ListaNettiVVM(ListaNettiProvider provider)
        {
            ImpostaCostruttore(provider);
        }


        public ListaNettiVVM(ListaNettiProvider provider, bool swcalcoloesterno)
        {
            // The flag is set before ImpostaCostruttore so every later print already sees it.
            this.swCalcoloEsterno = swcalcoloesterno;
            ImpostaCostruttore(provider);
        }

        /// <summary>
        /// Order matters here: the provider must be stored before the month and year setters run,
        /// and ListaNettiUC is created only after them, which works because CaricaAttivita returns
        /// early while no company is selected.
        /// </summary>
        private void ImpostaCostruttore(ListaNettiProvider provider)
        {
            this.provider = provider;

            //Costruiamo il periodo corrente
            int xmese;
            int xanno;
            // Month and year come back through out parameters and go through the setters, so they
            // trigger the reload logic.
            Libreria.InfoGlobali.MeseAnnoCorrente(out xmese, out xanno, true);
            MeseCorrente = xmese;
            AnnoCorrente = xanno;

            LAziende = provider.GetAziende();
            ListaTipiPagamenti = provider.GetTipiPagamenti();

            // Ids 1 to 7 are hard-wired; Id 7 sends Stampa to the per-activity print, and the
            // "Elenco" prefix separates reports (1, 4, 6, 7) from files (2, 3, 5).
            ListaTipiStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Descrizione = "Elenco" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Descrizione = "File telematico" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Descrizione = "File acconti" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 4, Descrizione = "Elenco acconti" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 5, Descrizione = "File cessioni" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 6, Descrizione = "Elenco cessioni" });
            ListaTipiStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 7, Descrizione = "Elenco x attività" });


            // Listed alphabetical first so the FirstOrDefault below makes it the default order.
            ListaOrdineStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaOrdineStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Descrizione = "Alfabetico" });
            ListaOrdineStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Descrizione = "Codice" });

            // Iban, TipoStampa and OrdineStampa start as new empty objects so they are not null.
            // The two print fields are then replaced by the first list entries, "Elenco" and
            // "Alfabetico".
            ListaNettiUC = new ListaNettiUC();
            ListaNettiUC.Iban = new ListaNetti.Model.Conticorrenti();
            ListaNettiUC.TipoStampa = new Libreria.GestioneTabelle.Tabelle();
            ListaNettiUC.OrdineStampa = new Libreria.GestioneTabelle.Tabelle();
            ListaNettiUC.TipoStampa = ListaTipiStampa.FirstOrDefault();
            ListaNettiUC.OrdineStampa = ListaOrdineStampa.FirstOrDefault();
            // SEPA XML is the default file format. The 0401 SEPA variant is switched on from a
            // fixed calendar day onward, or earlier when LicenzaUso is "884".
            ListaNettiUC.swCodificaSepa = true;
            ListaNettiUC.swCodifica0401 = false;
            if (DateTime.Now.Date >= new DateTime(2024, 03, 17) || Libreria.InfoGlobali.LicenzaUso == "884")
                ListaNettiUC.swCodifica0401 = true;

            // Both commands accept any parameter and are always executable.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);

            CentriDiCosto = provider.GetCentriDiCosto();
        }

        /// <summary>
        /// Returns while either part of the period is zero, which happens during construction
        /// before both have been assigned.
        /// </summary>
        private void CaricaCedoliniTipi()
        {
            if (MeseCorrente == 0 || AnnoCorrente == 0)
                return;

            ListaCedoliniTipi = provider.GetCedoliniTipi(MeseCorrente, AnnoCorrente, string.Empty);
            // The filter is taken before "TUTTI" is inserted. For example, loaded types [A, B]
            // give filter A and list [TUTTI, A, B].
            CedoliniTipiFiltro = ListaCedoliniTipi.FirstOrDefault();
            ListaCedoliniTipi.Insert(0, new Cedolinitipi { Id = 0, Descrizione = "TUTTI" });
        }

        /// <summary>
        /// Gets rows from one of three provider queries chosen by print type, sorts them, applies
        /// the payment-type and activity filters, then prints an "Elenco" type or writes a file for
        /// the others.
        /// </summary>
        public void Stampa()
        {
            // The per-activity print runs bridator own loop and bridator own filters, so it leaves before
            // any of the steps below.
            if (ListaNettiUC.TipoStampa.Id == 7)
            {
                StampaSuddivisaAttivita();
                return;
            }

            ObservableCollection<ListaNetti.Model.ListaNetti> llistanetti;

            // Ids 3 and 4 read advances and Ids 5 and 6 read assignments, both limited by the date
            // range. Ids 1 and 2 read the plain net list; Id 7 never gets here.
            if (ListaNettiUC.TipoStampa.Id == 3 || ListaNettiUC.TipoStampa.Id == 4)
                llistanetti = provider.GetListaAcconti(AziendaCorrente.Id, CedoliniTipiFiltro.Id, CentroCostoFiltro, ListaNettiUC, MeseCorrente, AnnoCorrente, DataInizio, DataFine);
            else
                if (ListaNettiUC.TipoStampa.Id == 5 || ListaNettiUC.TipoStampa.Id == 6)
                llistanetti = provider.GetListaCessioni(AziendaCorrente.Id, CedoliniTipiFiltro.Id, CentroCostoFiltro, ListaNettiUC, MeseCorrente, AnnoCorrente, DataInizio, DataFine);
            else
                llistanetti = provider.GetListaNetti(AziendaCorrente.Id, CedoliniTipiFiltro.Id, CentroCostoFiltro, ListaNettiUC, MeseCorrente, AnnoCorrente);


            // An empty result ends the print silently, with no message.
            if (llistanetti.Count() == 0)
                return;
            // Sorting comes before filtering; Where keeps the input order, so the filtered rows
            // stay sorted.
            if (ListaNettiUC.OrdineStampa.Id == 2)
                llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.OrderBy(z => z.RagionprineVane));
            else
                llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.OrderBy(z => z.ProgressivoAssunzione));

            // Keeps rows whose TipoPagamento equals the selected payment type's Id; with no
            // payment type selected all rows pass.
            if (ListaNettiUC.TipoPagamento != null)
            {
                llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.Where(z => z.TipoPagamento == ListaNettiUC.TipoPagamento.Id));
            }
            // A selected activity wins. Otherwise, if any activity is ticked, only rows of ticked
            // activities survive. If neither holds, no activity filter is applied.
            if (AttivitaCorrente != null)
                llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.Where(z => z.IdAttivita == AttivitaCorrente.Id));
            else
                if (ListaAttivita != null && ListaAttivita.Count(x => x.Selezionato == true) != 0)
            {
                // The rows are copied because llistanetti is replaced by a fresh empty collection.
                // First requires every row's IdAttivita to appear in ListaAttivita.
                ObservableCollection<ListaNetti.Model.ListaNetti> lwork = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti);
                llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>();
                foreach (var item in lwork)
                {
                    if (ListaAttivita.First(x => x.Id == item.IdAttivita).Selezionato)
                        llistanetti.Add(item);
                }
            }

            // Of the types that reach this point, 1, 4 and 6 start with "Elenco" and print, while
            // 2, 3 and 5 build a file. The shown callers always pass false for the IBAN flag.
            if (ListaNettiUC.TipoStampa.Descrizione.StartsWith("Elenco"))
                StampaListaNetti(llistanetti, false);
            else
                CreaFileListaNetti(llistanetti, false);
        }

        /// <summary>
        /// Builds a single report parameter, "Intestazione", and picks the report layout and output
        /// by print type and by swCalcoloEsterno. Both Stampa and the per-activity loop call it.
        /// </summary>
        internal void StampaListaNetti(ObservableCollection<ListaNetti.Model.ListaNetti> llistanetti, bool swindicazioneiban)
        {
            List<ParametriReport> lp = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            // The heading reads "Lista netti a pagare azienda <name> Mese di <month name> <year>",
            // with the IBAN and cost centre appended when they apply.
            p.Valore = "Lista netti a pagare azienda " + AziendaCorrente.RagionprineVane + " Mese di " + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente;
            // Both callers in this class pass false, so the IBAN suffix is never added along these
            // paths.
            if (swindicazioneiban)
                p.Valore += "   IBAN: " + ListaNettiUC.Iban.Iban;
            if (CentroCostoFiltro != null && !string.IsNullOrEmpty(CentroCostoFiltro.Descrizione))
                p.Valore += " Centro di costo : " + CentroCostoFiltro.Descrizione;

            lp.Add(p);

            string xlistanetti = "ListaNetti.rdlc";
            // Id 6 (Elenco cessioni) uses bridator own report and heading. Every other print type takes
            // the net-pay layout, which is swapped for a different one under licence code "884".
            if (ListaNettiUC.TipoStampa.Id != 6)
            {
                // LicenzaUso "884" swaps in its own layout for all print types except 6.
                if (Libreria.InfoGlobali.LicenzaUso == @"884")
                    xlistanetti = "ListaNettiRentavex.rdlc";
                // External-calculation mode exports straight to PDF in
                // \\server\share\StampeExport\Azienda NNNN\YYYYMM; for example, company code 12 in
                // month 3 gives "Azienda 0012\" plus the four-digit year plus "03".
                if (this.swCalcoloEsterno)
                {
                    ElsatixRepo d = new ElsatixRepo("ListaNetti", llistanetti, xlistanetti, lp);
                    d.NomeExport = "ListaNetti";
                    d.PathExport = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa +
                        @"\StampeExport\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                    d.ShowPDF();
                    d.Close();
                }
                else
                {
                    // Reached from EseguiSuddivisaAttivita, where AttivitaCorrente holds the
                    // activity being printed. The export name carries the activity code and
                    // description.
                    if (ListaNettiUC.TipoStampa.Id == 7)
                    {
                        ElsatixRepo d = new ElsatixRepo("ListaNetti", llistanetti, xlistanetti, lp);
                        d.NomeExport = @"ListaNetti attivita " + AttivitaCorrente.Codice.ToString() + " " + AttivitaCorrente.Descrizione;
                        // Slashes are replaced with "-" so the activity description cannot add
                        // path levels to the export name.
                        d.NomeExport = d.NomeExport.Replace(@"/", "-");
                        d.PathExport = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa +
                            @"\StampeExport\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                        // Unlike the external-calculation branch, this branch creates the export
                        // folder when it is missing.
                        if (!Directory.Exists(d.PathExport))
                            Directory.CreateDirectory(d.PathExport);

                        d.ShowPDF();
                        d.Close();
                    }
                    else
                    {
                        // Interactive print: the report dialog opens with a relative export path
                        // of Azienda NNNN\YYYYMM.
                        ElsatixRepo d = new ElsatixRepo("ListaNetti", llistanetti, xlistanetti, lp);
                        d.PathExport = @"Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                        d.NomeExport = "ListaNetti";
                        d.ShowDialog();
                    }
                }
            }
            else
            {
                // Assignment reports use their own layout, and the heading becomes "Lista netti
                // cessioni azienda ...".
                lp[0].Valore = lp[0].Valore.Replace("a pagare", "cessioni");
                xlistanetti = "ListaNettiCessioni.rdlc";
                ElsatixRepo d = new ElsatixRepo("ListaNetti", llistanetti, xlistanetti, lp);
                d.PathExport = @"Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                d.NomeExport = "ListaNettiCessioni";
                d.ShowDialog();
                return;
            }
        }

        /// <summary>
        /// Runs the checks first and returns on the first failure. It then writes one of three
        /// formats: CSV for LicenzaUso "21" with company code 236, fixed-width records when SEPA is
        /// off, and SEPA XML otherwise. After that it can mark rows as paid and reports completion.
        /// </summary>
        public void CreaFileListaNetti(ObservableCollection<ListaNetti.Model.ListaNetti> llistanetti, bool swindicazioneiban)
        {
            // A payment type is required for every file except the assignment file (Id 5).
            if (ListaNettiUC.TipoPagamento == null && ListaNettiUC.TipoStampa.Id != 5)
            {
                System.Windows.MessageBox.Show("Definire il tipo di pagamento.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;

            }
            // The fixed-width format needs the company's SIA code, while the SEPA format needs its
            // CUC code.
            if (string.IsNullOrEmpty(AziendaCorrente.CodiceSia) && ListaNettiUC.swCodificaSepa == false)
            {
                System.Windows.MessageBox.Show("Attenzione manca il codice SIA, nei dati generali dell'azienda.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;

            }
            if (string.IsNullOrEmpty(AziendaCorrente.CodiceCuc) && ListaNettiUC.swCodificaSepa)
            {
                System.Windows.MessageBox.Show("Attenzione manca il codice CUC, nei dati generali dell'azienda.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;

            }

            // The null test comes first so Length is read only on an existing account; 27 is the
            // shortest debit IBAN accepted.
            if (ListaNettiUC.Iban == null || ListaNettiUC.Iban.Iban.Length < 27)
            {
                System.Windows.MessageBox.Show("Attenzione lunghezza iban errata. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }

            // Beyond length, the debit IBAN must also pass Libreria.Varie.ControlloIban.
            if (!Libreria.Varie.ControlloIban(ListaNettiUC.Iban.Iban))
            {
                System.Windows.MessageBox.Show("Attenzione il codice iban risulta sbagliato. Correggere e riprovare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;

            }

            // Employee IBANs are checked only for the assignment file or payment-type code "1". Id
            // 5 is tested first, so the payment type, which may be null for Id 5, is not read
            // then.
            if (ListaNettiUC.TipoStampa.Id == 5 || ListaNettiUC.TipoPagamento.Codice == "1")
            {
                foreach (var item in llistanetti)
                {
                    if (string.IsNullOrEmpty(item.Iban) || item.Iban.Length < 27)
                    {
                        System.Windows.MessageBox.Show("Attenzione controllare il codice iban del dipendente." + Environment.NewLine + item.RagionprineVane, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        // With LicenzaUso "884" the user can skip past each bad row; any other
                        // value aborts at the first one.
                        if (Libreria.InfoGlobali.LicenzaUso == @"884")
                        {
                            MessageBoxResult result = MessageBox.Show("Continuo l'elaborazione del file?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                            if (result == MessageBoxResult.No)
                                return;
                        }
                        else
                            return;
                    }
                }
            }

            // The three slices start at offsets 5, 10 and 15 and are 5, 5 and 12 characters long,
            // ending exactly at character 27, which the length check above guarantees.
            string xcodabi = ListaNettiUC.Iban.Iban.Substring(5, 5);
            string xcodcab = ListaNettiUC.Iban.Iban.Substring(10, 5);
            string xccbanca = ListaNettiUC.Iban.Iban.Substring(15, 12);

            // The "BB" counter for this company and the current year goes into the file name as a
            // five-digit number, for example 42 becomes "00042".
            int xnumerazione = Libreria.Varie.GetNumerazione("BB", AziendaCorrente.Codice, 0, DateTime.Now.Year, 0, "", true);
            // The folder dialog starts from the share's Telematici\ListaNetti path; an empty
            // answer means the user cancelled, and nothing is written.
            string fldtelematici = Libreria.Varie.SceltaDirectory(@"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\ListaNetti");
            if (string.IsNullOrEmpty(fldtelematici))
                return;

            if (Libreria.InfoGlobali.LicenzaUso == "21" && AziendaCorrente.Codice == 236)
            {
                if (!Directory.Exists(fldtelematici))
                    Directory.CreateDirectory(fldtelematici);
                string xfiletelematico = fldtelematici + @"\";
                // The name is built as day, month and the last two digits of the year, then the
                // SIA code, then the counter, then ".csv".
                string xnomefile = DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2);
                xnomefile = xnomefile + AziendaCorrente.CodiceSia + xnumerazione.ToString("00000") + ".csv";
                xfiletelematico += xnomefile;

                // Any earlier file with the same name is deleted, because the writer below opens
                // in append mode.
                if (File.Exists(xfiletelematico))
                    File.Delete(xfiletelematico);
                using (StreamWriter s = new StreamWriter(xfiletelematico, true))
                {
                    int xprogrh = 0;
                    // Only rows with a positive net amount are written, and xprogrh numbers just
                    // those rows starting at 1.
                    foreach (var item in llistanetti.Where(x => x.Netto > 0))
                    {

                        xprogrh++;
                        string xriga = ListaNettiUC.DataValuta.ToString("yyyyMMdd") + ";";
                        xriga += AziendaCorrente.RagionprineVane + ";";
                        xriga += AziendaCorrente.CodiceFiscale + ";";
                        xriga += ";";
                        xriga += ListaNettiUC.Iban.Iban + ";";
                        xriga += ListaNettiUC.Iban.Bic + ";";
                        xriga += xprogrh.ToString() + ";";
                        // The amount is formatted with the current culture, and any dot is then
                        // turned into a comma.
                        xriga += item.Netto.ToString().Replace(@".", ",") + ";";
                        // Non-Italian IBANs carry the employee's BIC and city; for IBANs starting
                        // with "IT" both fields stay empty.
                        if (!item.Iban.ToUpper().StartsWith("IT"))
                            xriga += item.Bic + ";";
                        else
                            xriga += ";";
                        xriga += item.Iban + ";";
                        xriga += item.RagionprineVane + ";";
                        if (!item.Iban.ToUpper().StartsWith("IT"))
                            xriga += item.Citta + ";";
                        else
                            xriga += ";";
                        xriga += ";";
                        xriga += ";";

                        string xcausale = "PAGAMENTO SALARI ";
                        // The reason is "ACCONTO " for advance files (Id 3) and "PAGAMENTO SALARI
                        // " otherwise.
                        if (ListaNettiUC.TipoStampa.Id == 3)
                            xcausale = "ACCONTO ";
                        xriga += xcausale + ";";
                        // The last field is the employee IBAN's two-letter country prefix, in
                        // upper case.
                        xriga += item.Iban.ToUpper().Substring(0, 2) + ";";
                        s.WriteLine(xriga);
                    }
                }
            }
            else
            if (ListaNettiUC.swCodificaSepa == false)
            {
                // Every record in this format is padded with spaces to 120 characters. Any
                // exception shows its message and skips the paid marking.
                try
                {

                    if (!Directory.Exists(fldtelematici))
                        Directory.CreateDirectory(fldtelematici);

                    string xfiletelematico = fldtelematici + @"\";
                    // Same day, month, year, SIA and counter pattern as the CSV branch, but with
                    // no extension.
                    string xnomefile = DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2);
                    xnomefile = xnomefile + AziendaCorrente.CodiceSia + xnumerazione.ToString("00000");
                    xfiletelematico += xnomefile;

                    if (File.Exists(xfiletelematico))
                        File.Delete(xfiletelematico);
                    using (StreamWriter s = new StreamWriter(xfiletelematico, true))
                    {
                        StringBuilder xriga = new StringBuilder();
                        // Header record: SIA, ABI from the debit IBAN, creation date, then the
                        // file name padded to 20 characters and followed by 74 blanks.
                        xriga.Append(" PC");
                        xriga.Append(AziendaCorrente.CodiceSia);
                        xriga.Append(xcodabi);
                        xriga.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
                        xriga.Append(xnomefile);
                        xriga.Append("".PadRight(20 - xnomefile.Length));
                        xriga.Append("".PadLeft(74));
                        xriga.Append(@"E ");
                        xriga.Append("".PadRight(120 - xriga.Length));
                        s.WriteLine(xriga);

                        // Each paid row yields seven records (10, 17, 20, 30, 40, 50, 70) sharing
                        // one seven-digit progressive number, while xnettotot accumulates the net
                        // amounts for the footer.
                        int xprogr = 0;
                        decimal xnettotot = 0;
                        foreach (var item in llistanetti.Where(x => x.Netto > 0))
                        {
                            // Value is safe here because the filter drops null amounts: a lifted
                            // comparison of null with 0 is false.
                            xnettotot += item.Netto.Value;

                            xprogr++;
                            xriga = new StringBuilder();
                            xriga.Append(" 10");
                            xriga.Append(xprogr.ToString("0000000"));
                            xriga.Append("".PadLeft(6));
                            xriga.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
                            // A value date that is null or zero is written as "000000"; otherwise
                            // it is written as day, month and two-digit year.
                            if (Libreria.FunzioniNumeriche.IsNullOrZero(ListaNettiUC.DataValuta))
                                xriga.Append("000000");
                            else
                                xriga.Append(ListaNettiUC.DataValuta.Day.ToString("00") + ListaNettiUC.DataValuta.Month.ToString("00") + ListaNettiUC.DataValuta.Year.ToString().Substring(2, 2));
                            xriga.Append("27020");
                            // The amount is sent in cents as 13 digits; for example 1234.56
                            // becomes 123456, written "0000000123456".
                            int ximporto = (int)Libreria.FunzioniNumeriche.Arrotonda(item.Netto.Value * 100, 0);
                            xriga.Append(ximporto.ToString("0000000000000"));
                            xriga.Append(@"+");
                            xriga.Append(xcodabi);
                            xriga.Append(xcodcab);
                            xriga.Append(xccbanca);
                            // Only for TipoCBI 1 are the employee's bank coordinates copied from
                            // the employee IBAN; otherwise the 22-character slot (5 + 5 + 12) is
                            // blank.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.TipoCBI) && item.TipoCBI == 1)
                            {
                                xriga.Append(item.Iban.Substring(5, 5));
                                xriga.Append(item.Iban.Substring(10, 5));
                                xriga.Append(item.Iban.Substring(15, 12));
                            }
                            else
                                xriga.Append("".PadRight(22));

                            xriga.Append(AziendaCorrente.CodiceSia);
                            xriga.Append(@"3");
                            xriga.Append(item.CodiceFiscale);
                            // An empty or zero TipoCBI leaves six blanks; otherwise its value is
                            // followed by five blanks, so a one-digit code also fills six
                            // characters.
                            if (Libreria.FunzioniNumeriche.IsNullOrZero(item.TipoCBI))
                                xriga.Append("".PadRight(6));
                            else
                            {
                                xriga.Append(item.TipoCBI);
                                xriga.Append("".PadRight(5));
                            }
                            xriga.Append(@"E");
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);

                            xriga = new StringBuilder();
                            xriga.Append(" 17");
                            xriga.Append(xprogr.ToString("0000000"));
                            // Record 17 carries the employee's full IBAN, unpadded before the
                            // record's final padding.
                            xriga.Append(item.Iban);
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);

                            // Record 20 holds the company's name, address and locality at 30
                            // characters each, then its fiscal code, or its VAT number when the
                            // fiscal code is empty, at 16.
                            xriga = new StringBuilder();
                            xriga.Append(" 20");
                            xriga.Append(xprogr.ToString("0000000"));
                            xriga.Append(ControllaCaratteri(AziendaCorrente.RagionprineVane, 30));
                            xriga.Append(ControllaCaratteri(AziendaCorrente.Indirizzo, 30));
                            xriga.Append(ControllaCaratteri(AziendaCorrente.Localita, 30));
                            if (!string.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                                xriga.Append(ControllaCaratteri(AziendaCorrente.CodiceFiscale, 16));
                            else
                                xriga.Append(ControllaCaratteri(AziendaCorrente.PartitaIva, 16));
                            xriga.Append("".PadRight(4));
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);

                            xriga = new StringBuilder();
                            xriga.Append(" 30");
                            xriga.Append(xprogr.ToString("0000000"));
                            // Record 30 uses the account holder when one is given and the employee
                            // name otherwise, then 60 blanks and the employee's fiscal code.
                            if (!string.IsNullOrEmpty(item.Intestatario))
                                xriga.Append(ControllaCaratteri(item.Intestatario, 30));
                            else
                                xriga.Append(ControllaCaratteri(item.RagionprineVane, 30));
                            xriga.Append("".PadRight(60));
                            xriga.Append(ControllaCaratteri(item.CodiceFiscale, 16));
                            xriga.Append("".PadRight(4));
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);
                            xriga = new StringBuilder();
                            // Record 40 is the employee's address (30), postal code (5) and city
                            // (25), each cut or padded by ControllaCaratteri.
                            xriga.Append(" 40");
                            xriga.Append(xprogr.ToString("0000000"));
                            xriga.Append(ControllaCaratteri(item.Indirizzo, 30));
                            xriga.Append(ControllaCaratteri(item.Cap, 5));
                            xriga.Append(ControllaCaratteri(item.Citta, 25));
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);

                            xriga = new StringBuilder();
                            xriga.Append(" 50");
                            xriga.Append(xprogr.ToString("0000000"));
                            xriga.Append(ControllaCaratteri(item.RagionprineVane, 30));
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);

                            xriga = new StringBuilder();
                            // Record 70 holds 100 blanks followed by the single character at index
                            // 4 of the employee IBAN.
                            xriga.Append(" 70");
                            xriga.Append(xprogr.ToString("0000000"));
                            xriga.Append("".PadRight(100));
                            xriga.Append(item.Iban.Substring(4, 1));
                            xriga.Append("".PadRight(120 - xriga.Length));
                            s.WriteLine(xriga);
                        }
                        // Footer: SIA, ABI, date, file name, the row count, the cent total in 11
                        // digits and the total record count.
                        xriga = new StringBuilder();
                        xriga.Append(" EF");
                        xriga.Append(AziendaCorrente.CodiceSia);
                        xriga.Append(xcodabi);
                        xriga.Append(DateTime.Now.Day.ToString("00") + DateTime.Now.Month.ToString("00") + DateTime.Now.Year.ToString().Substring(2, 2));
                        xriga.Append(Libreria.Varie.ControllaCaratteri(xnomefile, 20));
                        xriga.Append("000000");
                        xriga.Append(xprogr.ToString("0000000"));
                        xriga.Append("000000000000");
                        xriga.Append("0000000");
                        xriga.Append(Libreria.FunzioniNumeriche.Arrotonda(xnettotot * 100, 0).ToString("00000000000"));
                        // Each row adds seven records, plus one header and one footer; for
                        // example, 3 rows give 7 × 3 + 2 = 23.
                        int xrecord = 7 * xprogr + 2;
                        xriga.Append(xrecord.ToString("0000000"));
                        xriga.Append("".PadRight(24));
                        xriga.Append(@"E");
                        xriga.Append("".PadRight(120 - xriga.Length));

                        s.WriteLine(xriga);
                    }
                }
                catch (Exception ex)
                {
                    // Returning here also skips the paid marking and the completion message.
                    MessageBox.Show(ex.Message.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            else
            {
                //Creazione SEPA
                List<Libreria.Transazioni> ltransazioni = new List<Libreria.Transazioni>();
                // The default reason applies to salary files; advance files (Id 3) use "ACCONTO ".
                var xcausale = "PAGAMENTO SALARI ";
                if (ListaNettiUC.TipoStampa.Id == 3)
                    xcausale = "ACCONTO ";
                // For salaries and advances the reason is a fixed text plus the month. For
                // assignments it is built per row from the Indirizzo and RagionprineVane fields
                // plus the month.
                if (ListaNettiUC.TipoStampa.Id != 5)
                {
                    // Every row is sent, with no positive-amount filter unlike the other two
                    // formats. The beneficiary name falls back to RagionprineVane, and the country
                    // is always "IT".
                    foreach (var item in llistanetti)
                        ltransazioni.Add(new Libreria.Transazioni
                        {
                            NomeBeneficiario = string.IsNullOrEmpty(item.NomeBeneficiario) ? item.RagionprineVane : item.NomeBeneficiario,
                            IBANBeneficiario = item.Iban,
                            Descrizione = xcausale + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente),
                            Importo = Libreria.FunzioniNumeriche.ToDecimal(item.Netto),
                            IndirizzoBeneficiario = item.Indirizzo,
                            CapBeneficiario = item.Cap,
                            CittaBeneficiario = item.Citta,
                            ProvinciaBeneficiario = item.Provincia,
                            StatoBeneficiario = "IT"
                        });
                }
                else
                {
                    foreach (var item in llistanetti)
                    {
                        xcausale = $"{item.Indirizzo} {item.RagionprineVane} ";
                        ltransazioni.Add(new Libreria.Transazioni
                        {
                            NomeBeneficiario = string.IsNullOrEmpty(item.NomeBeneficiario) ? item.RagionprineVane : item.NomeBeneficiario,
                            IBANBeneficiario = item.Iban,
                            Descrizione = xcausale + Libreria.InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente),
                            Importo = Libreria.FunzioniNumeriche.ToDecimal(item.Netto),
                            IndirizzoBeneficiario = item.Indirizzo,
                            CapBeneficiario = item.Cap,
                            CittaBeneficiario = item.Citta,
                            ProvinciaBeneficiario = item.Provincia,
                            StatoBeneficiario = "IT"
                        });

                    }
                }
                // Debtor data is read for both variants, although only the 0401 call uses it.
                var datidebitore = provider.GetDatiDebitore(AziendaCorrente.Id);
                string xnomefile = string.Empty;
                //Controlliamo se dobbiamo fare i file 0401
                MemoryStream sepaPainXmlStream;
                // The standard variant takes the company name and CUC; the 0401 variant takes the
                // debtor data. Both use category "SALA" and return the file name through
                // xnomefile.
                if (!ListaNettiUC.swCodifica0401)
                    sepaPainXmlStream = Libreria.Sepa.CreaFilePagamenti(AziendaCorrente.RagionprineVane, AziendaCorrente.CodiceCuc,
                    ListaNettiUC.Iban.Iban, "SALA", ListaNettiUC.DataValuta, ltransazioni, ref xnomefile);
                else
                    sepaPainXmlStream = Libreria.Sepa.CreaFilePagamenti0401(datidebitore, ListaNettiUC.Iban.Iban,
                    "SALA", ListaNettiUC.DataValuta, ltransazioni, ref xnomefile);

                // Adds "-IBAN" before ".xml" so files for different debit accounts get separate
                // names; the callers here pass false.
                if (swindicazioneiban)
                    xnomefile = xnomefile.Replace(".xml", "-" + ListaNettiUC.Iban.Iban + ".xml");
                // UTF-8 with no byte-order mark; the target file is overwritten rather than
                // appended.
                Encoding vEncUTF8 = new UTF8Encoding(false);
                TextWriter vTwMemo = new StreamWriter(fldtelematici + @"\" + xnomefile, false, vEncUTF8);

                // The generated stream is rewound before reading; otherwise ReadToEnd starts at
                // bridator end and returns nothing.
                sepaPainXmlStream.Position = 0;
                var vSrStream = new StreamReader(sepaPainXmlStream);
                string xvalue = vSrStream.ReadToEnd();
                vTwMemo.Write(xvalue);
                vTwMemo.Flush();
                vTwMemo.Close();
                vSrStream.Close();
            }


            // The marking depends on the print type: Id 2 marks payslips paid, Id 3 advances and
            // Id 5 assignments. Other Ids change nothing.
            if (ListaNettiUC.swMarcaPagati)
            {
                if (ListaNettiUC.TipoStampa.Id == 2)
                    provider.AggiornaCedoliniPagati(llistanetti);
                else
                    if (ListaNettiUC.TipoStampa.Id == 3)
                    provider.AggiornaAccontiPagati(llistanetti);
                else
                    if (ListaNettiUC.TipoStampa.Id == 5)
                    provider.AggiornaCessioniPagate(llistanetti);
            }
            MessageBox.Show("Fine creazione", Libreria.InfoGlobali.TitoloMessaggio);
            return;
        }

        /// <summary>
        /// Fits a value to a fixed width for the 120-character records: null becomes all blanks,
        /// longer text is cut and shorter text is right-padded. For example, "ROMA" at width 6
        /// becomes "ROMA  ".
        /// </summary>
        private string ControllaCaratteri(string valore, int numerocaratteri)
        {
            if (valore == null)
                return "".PadRight(numerocaratteri);

            if (valore.Length > numerocaratteri)
                return valore.Substring(0, numerocaratteri);
            else
                return valore + "".PadRight(numerocaratteri - valore.Length);
        }

        private void ChiudiPage()
        {
            // Closes the page registered under the name "ListaNetti".
            Libreria.InfoGlobali.ChiudiPagina("ListaNetti");
        }

        /// <summary>
        /// Updates only the global current-company id and name; AziendaCorrente on this view-model
        /// is left unchanged.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda rs = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendec = rs.ShowDialog();
            if (aziendec == null)
                return;
            Libreria.InfoGlobali.IdAziendaCorrente = (short?)aziendec.Id;
            Libreria.InfoGlobali.AziendaCorrente = aziendec.RagionprineVane;
        }

        public void CaricaAzienda(Int16 idAzienda)
        {
            // An unknown id gives null, and the setter's CaricaAttivita then returns without
            // touching accounts or activities.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        private void CaricaAttivita()
        {
            // Without a company or bridator account list, the activities are not loaded either.
            if (AziendaCorrente == null)
                return;
            if (AziendaCorrente.LIban == null)
                return;
            // The accounts are copied into a new collection, so the company's own LIban is not
            // modified by later changes to this list.
            ListaIban = new ObservableCollection<Conticorrenti>(AziendaCorrente.LIban);
            if (ListaIban.Count() > 0)
            {
                if (ListaIban.Count() > 1)
                    VisibilitaConti = Visibility.Visible;
                else
                    VisibilitaConti = Visibility.Hidden;
                if (Libreria.InfoGlobali.LicenzaUso == @"21")
                    VisibilitaConti = Visibility.Visible;
                // The debit account defaults to the one flagged swPredefinito, otherwise the
                // first. With no accounts, ListaNettiUC.Iban keeps its previous value.
                ListaNettiUC.Iban = ListaIban.FirstOrDefault(x => x.swPredefinito == true);
                if (ListaNettiUC.Iban == null)
                    ListaNettiUC.Iban = ListaIban.FirstOrDefault();
            }

            // Activities are loaded for the company and period, and any previous selection is
            // cleared.
            ListaAttivita = provider.GetAttivita(AziendaCorrente.Id, MeseCorrente, AnnoCorrente);
            AttivitaCorrente = null;

            // When exactly one activity exists it is selected automatically, so prints filter on
            // it.
            if (ListaAttivita.Count() == 1)
                AttivitaCorrente = ListaAttivita.FirstOrDefault();
        }

        internal void GestioneConti()
        {
            //controlli tipo pagamenti
            if (ListaNettiUC.TipoPagamento == null)
            {
                MessageBox.Show("Definire il tipo di pagamento.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Loads the plain net list for the current company, payroll type, cost centre and
            // period.
            ListaNettiTotale = provider.GetListaNetti(AziendaCorrente.Id,CedoliniTipiFiltro.Id,CentroCostoFiltro, ListaNettiUC, MeseCorrente, AnnoCorrente);

            if (ListaNettiTotale.Count() == 0)
                return;
            if (ListaNettiUC.TipoPagamento != null)
                ListaNettiTotale = new ObservableCollection<ListaNetti.Model.ListaNetti>(ListaNettiTotale.Where(z => z.TipoPagamento == ListaNettiUC.TipoPagamento.Id));

            if (AttivitaCorrente != null)
                ListaNettiTotale = new ObservableCollection<ListaNetti.Model.ListaNetti>(ListaNettiTotale.Where(z => z.IdAttivita == AttivitaCorrente.Id));

            // Rows without a company IBAN take it from the company account whose Id matches
            // IdContoCorrenteAzienda. Such an account must exist, because its Iban is read
            // directly.
            foreach (var item in ListaNettiTotale.Where(x => x.IbanAzienda == null))
            {
                item.IbanAzienda = AziendaCorrente.LIban.FirstOrDefault(x => x.Id == item.IdContoCorrenteAzienda).Iban;

            }

            // Totals are computed before the account view opens so that it shows current counts
            // and amounts.
            CalcolaTotaliIban();


            // Opens UCListaNettiConti on the ListaUC stack with this view-model as its context.
            Libreria.InfoPage.VediPage<UCListaNettiConti>(ListaUC, this);
        }

        /// <summary>
        /// For each company account, counts the rows of ListaNettiTotale on that IBAN and sums
        /// their nets. For example, rows of 100 and 50 on account A give 2 and 150.
        /// </summary>
        private void CalcolaTotaliIban()
        {
            foreach (var item in ListaIban)
            {
                item.NumeroTransazioni = ListaNettiTotale.Where(x => x.IbanAzienda == item.Iban).Count();
                // Sum over nullable amounts ignores nulls, and ToDecimal turns the result into a
                // plain decimal.
                item.TotaleTransazioni = Libreria.FunzioniNumeriche.ToDecimal(ListaNettiTotale.Where(x => x.IbanAzienda == item.Iban).Select(x => x.Netto).Sum());
            }

        }

        /// <summary>
        /// Moves one row to another company account chosen in the dialog, saves the change through
        /// the provider and refreshes the totals.
        /// </summary>
        internal void CambiaIban(ListaNetti.Model.ListaNetti listaNetti)
        {

            ListaIbanCambio = new ObservableCollection<Conticorrenti>(ListaIban.Where(x => x.Iban != listaNetti.IbanAzienda));
            if (IbanCambio == null)
                IbanCambio = ListaIbanCambio.FirstOrDefault();

            WPFCambiaIban fIban = new WPFCambiaIban(this);
            fIban.ShowDialog();
            // Only an explicit false result cancels; a null DialogResult lets the change go ahead
            // when IbanCambio is set.
            if (fIban.DialogResult.HasValue && fIban.DialogResult.Value == false)
                return;
            if (IbanCambio == null)
                return;

            listaNetti.IbanAzienda = IbanCambio.Iban;

            ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti1 = new ObservableCollection<ListaNetti.Model.ListaNetti>();

            // The provider takes a collection, so the single row is wrapped in one.
            listaNetti1.Add(listaNetti);
            provider.CambiaIbanAzienda(listaNetti1, IbanCambio.Id);

            CalcolaTotaliIban();
        }

        /// <summary>
        /// After confirmation, moves every loaded row to the default account (or the first one),
        /// saves the change, recomputes totals and rebuilds ListaNetti.
        /// </summary>
        internal void ResettaConti()
        {
            MessageBoxResult _Scelta;
            // Yes is the preselected answer, so pressing Enter confirms the reset.
            _Scelta = MessageBox.Show("Confermi il reset dei conti associati?",
                Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);

            if (_Scelta == MessageBoxResult.No)
                return;
            ContoCorrente = ListaIban.FirstOrDefault(x => x.swPredefinito == true);
            if (ContoCorrente == null)
                ContoCorrente = ListaIban.First();

            foreach (var item in ListaNettiTotale)
                item.IbanAzienda = ContoCorrente.Iban;
            provider.CambiaIbanAzienda(ListaNettiTotale, ContoCorrente.Id);
            CalcolaTotaliIban();
            ListaNetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(ListaNettiTotale.Where(x => x.IbanAzienda == ContoCorrente.Iban).OrderBy(o => o.RagionprineVane));

        }

        /// <summary>
        /// Moves a group of rows to one chosen account. The dialog shows their combined amount, and
        /// the alternatives exclude the first row's current account, so the collection must not be
        /// empty.
        /// </summary>
        internal void AssociaConti(ObservableCollection<ListaNetti.Model.ListaNetti> listaNetti)
        {
            // The format gives two decimals with no thousands separator; for example, 1234.5 shows
            // as "Importo complessivo: 1234.50".
            string xtesto = "Importo complessivo: " + Libreria.FunzioniNumeriche.ToDecimal(listaNetti.Sum(x => x.Netto)).ToString("######0.00");
            ListaIbanCambio = new ObservableCollection<Conticorrenti>(ListaIban.Where(x => x.Iban != listaNetti[0].IbanAzienda));

            WPFCambiaIban fIban = new WPFCambiaIban(this);

            fIban.CambiaTestoImporto(xtesto);

            fIban.ShowDialog();
            if (fIban.DialogResult.HasValue && fIban.DialogResult.Value == false)
                return;
            if (IbanCambio == null)
                return;

            // Every row gets the new IBAN in memory before the provider saves the move, so the
            // totals below see it.
            foreach (var item in listaNetti)
                item.IbanAzienda = IbanCambio.Iban;
            provider.CambiaIbanAzienda(listaNetti, IbanCambio.Id);

            CalcolaTotaliIban();



            // ListaNetti is rebuilt for ContoCorrente's account, so rows just moved away from it
            // drop out of the view.
            ListaNetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(ListaNettiTotale.Where(x => x.IbanAzienda == ContoCorrente.Iban).OrderBy(o => o.RagionprineVane));

        }

        /// <summary>
        /// Saves and clears the selected activity and shows the wait cursor. It then queues the
        /// loop at Background priority on the current dispatcher, so this method returns before any
        /// printing happens.
        /// </summary>
        public void StampaSuddivisaAttivita()
        {
            oldattivita = AttivitaCorrente;
            AttivitaCorrente = null;

            Mouse.OverrideCursor = Cursors.Wait;
            var callbackOperation = System.Windows.Threading.Dispatcher.CurrentDispatcher.BeginInvoke(
                new Action(() => EseguiSuddivisaAttivita(false, null)),
                System.Windows.Threading.DispatcherPriority.Background, null);
            // The Completed handler restores the activity, resets the cursor and reports the end
            // once the queued loop has run.
            callbackOperation.Completed += new EventHandler(SuddivisaCompletata);

        }
        private void SuddivisaCompletata(Object sender, EventArgs e)
        {
            AttivitaCorrente = oldattivita;
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Fine stampa!");
        }

        /// <summary>
        /// Prints one report per activity by setting AttivitaCorrente in turn. StampaListaNetti
        /// then sees print type 7 and exports a PDF named after that activity, unless
        /// swCalcoloEsterno sends it to the external export path.
        /// </summary>
        private void EseguiSuddivisaAttivita(bool swstampaperapp, Cedolinitipi tipoelaborazione)
        {
            foreach (var itemattiv in ListaAttivita)
            {
                AttivitaCorrente = itemattiv;
                ObservableCollection<ListaNetti.Model.ListaNetti> llistanetti;
                // Only the plain net list is read here, whatever the advance or assignment types
                // would fetch, and ticked entries in ListaAttivita are not consulted.
                llistanetti = provider.GetListaNetti(AziendaCorrente.Id,CedoliniTipiFiltro.Id,CentroCostoFiltro, ListaNettiUC, MeseCorrente, AnnoCorrente);

                if (llistanetti.Count() == 0)
                {
                    continue;
                }

                // Same sort order as Stampa, chosen by OrdineStampa.
                if (ListaNettiUC.OrdineStampa.Id == 2)
                    llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.OrderBy(z => z.RagionprineVane));
                else
                    llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.OrderBy(z => z.ProgressivoAssunzione));


                if (ListaNettiUC.TipoPagamento != null)
                    llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.Where(z => z.TipoPagamento == ListaNettiUC.TipoPagamento.Id));

                // AttivitaCorrente is always set inside this loop, so only rows of the current
                // activity remain.
                if (AttivitaCorrente != null)
                    llistanetti = new ObservableCollection<ListaNetti.Model.ListaNetti>(llistanetti.Where(z => z.IdAttivita == AttivitaCorrente.Id));

                // The filters can empty a non-empty list, so it is checked again to avoid printing
                // an empty report for that activity.
                if (llistanetti.Count() == 0)
                {
                    continue;
                }

                StampaListaNetti(llistanetti, false);
            }

        }


    }
}
