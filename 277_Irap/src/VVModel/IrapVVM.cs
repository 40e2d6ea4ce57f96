/*
 * Builds the IRAP summary report and a second deduction report for the selected company, as a WPF
 * view-model whose properties raise change notifications for binding. The constructor fixes the
 * company and defaults the period to the whole previous year. StampaCommand validates the period
 * and runs CaricaStampaIrap on a separate STA thread. That method loads per-employee rows from the
 * provider, applies year-dependent deduction and residual-cost rules, builds the report
 * parameters, and then shows or exports the report. Maxideduzione follows the same validate, load
 * and report path on the calling thread. IrapCorrente is the shared state: the printing methods
 * read its period, company and flags, and the provider receives it together with this view-model.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Input;
using Controlli.Command;
using Main;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using GestioneAnagrafica;
using Irap.DataAccess;
using Irap.Model;
using Libreria;
using Libreria.ZENRELORLibrary;
using Libreria.GestioneTabelle;
using static Libreria.FunzioniNumeriche;

namespace Irap.VVModel
{
    public class IrapVVM : ZENRELORModel
    {
        #region CampiVirtualViewModel

        private ObservableCollection<Aziende> listaaziende;
        /// <summary>
        /// Current selection and options (company, period, print type, flags), read by every
        /// calculation in this class.
        /// </summary>
        private Model.Irap Irapcorrente;
        /// <summary>
        /// Status text shown while the calculation runs; set to "Inizio calcolo" at the start and
        /// cleared before the report is built.
        /// </summary>
        private string riga;
        private ObservableCollection<Tabelle> listatipistampa;
        /// <summary>
        /// Backing field for btnIsEnabled, which is false while CaricaStampaIrap is running.
        /// </summary>
        private bool btnisenabled;
        /// <summary>
        /// When true, reports are exported as PDF to a shared folder instead of being shown in a
        /// dialog.
        /// </summary>
        private bool swrichiamostampaesterno;
        private ObservableCollection<Anagrafiche> listaanagrafiche;


        #endregion

        #region Command

        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        #endregion

        #region Proprietà

        public ObservableCollection<Model.Aziende> ListaAziende { get { return listaaziende; } set { listaaziende = value; OnPropertyChanged("ListaAziende"); } }

        public Model.Irap IrapCorrente { get { return Irapcorrente; } set { Irapcorrente = value; OnPropertyChanged("IrapCorrente"); } }

        public string Riga { get { return riga; } set { riga = value; OnPropertyChanged("Riga"); } }

        public ObservableCollection<Tabelle> ListaTipiStampa { get { return listatipistampa; } set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); } }

        public bool btnIsEnabled { get { return btnisenabled; } set { btnisenabled = value; OnPropertyChanged("btnIsEnabled"); } }

        public bool swRichiamoStampaEsterno { get { return swrichiamostampaesterno; } set { swrichiamostampaesterno = value; OnPropertyChanged("swRichiamoStampaEsterno"); } }

        public ObservableCollection<Anagrafiche> ListaAnagrafiche { get { return listaanagrafiche; } set { listaanagrafiche = value; OnPropertyChanged("ListaAnagrafiche"); } }

        #endregion

        #region Constructor

        /// <summary>
        /// Data source for companies, IRAP rows, occupation data and INAIL totals; it is set once
        /// in the constructor.
        /// </summary>
        private readonly IrapProvider provider;


        
        
        
        
        
        
        
        /// <summary>
        /// Sets the default period to January through December of the previous year. For example,
        /// when run in 2024, both years are 2023.
        /// </summary>
        public IrapVVM(IrapProvider provider)
        {
            this.provider = provider;
            int annorif = DateTime.Today.Year - 1;

            //Azienda
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) RicercaAziende();

            //carico dati anagrafici delle aziende
            ListaAziende = this.provider.CaricaAziende();
            
            IrapCorrente = new Model.Irap();
            // Null if no loaded company has the current id. StampaIrap and Maxideduzione then stop
            // at their validation check.
            IrapCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente.Value);
            IrapCorrente.MeseInizio = 1;
            IrapCorrente.AnnoInizio = annorif;
            IrapCorrente.MeseFine = 12;
            IrapCorrente.AnnoFine = annorif;
            // Both commands are always executable; the enabled state of the print button is
            // exposed separately through btnIsEnabled.
            StampaCommand = new DelegateCommand((o) => StampaIrap(), (o) => true);
            ChiudiCommand = new DelegateCommand((o) => ChiudiPage(), (o) => true);

            ListaTipiStampa = new ObservableCollection<Tabelle>();

            // Print type "D" is the first entry and so becomes the default selection at the end of
            // the constructor.
            ListaTipiStampa.Add(new Tabelle { Codice = "D", Descrizione = "Dettaglio dipendenti" });
            ListaTipiStampa.Add(new Tabelle { Codice = "R", Descrizione = "Riepilogo costi" });

            IrapCorrente.TipoStampa = ListaTipiStampa.First();

            btnIsEnabled = true;
            swRichiamoStampaEsterno = false;

            // Makes an extra flag visible on IrapCorrente only for this licence code.
            if (InfoGlobali.LicenzaUso == "837") IrapCorrente.swFlagVisibile = Visibility.Visible;
        }

        /// <summary>
        /// Ricerca e selezione dell'azienda corrente
        /// </summary>
        public void RicercaAziende()
        {
            // The dialog returns the chosen company, or null when nothing is selected, in which
            // case the global company is left unchanged.
            GestioneAnagrafica.WPFRicercaAzienda ra = new GestioneAnagrafica.WPFRicercaAzienda();
            var aziendaSelezionata = ra.ShowDialog();
            if (aziendaSelezionata == null) return;

            // The selected id is narrowed to short when stored as the global current company.
            InfoGlobali.IdAziendaCorrente = (short)aziendaSelezionata.Id;
            InfoGlobali.AziendaCorrente = aziendaSelezionata.RagionprineVane;
        }


        private void StampaIrap()
        {
            // Months are encoded as year*100+month so they compare as integers. For example, March
            // 2023 becomes 2023*100+3 = 202303.
            IrapCorrente.DalMese = (IrapCorrente.AnnoInizio * 100) + IrapCorrente.MeseInizio;
            IrapCorrente.AlMese = (IrapCorrente.AnnoFine * 100) + IrapCorrente.MeseFine;


            // Stops silently when the end month is before the start month or no company is set.
            // For example, 202312 to 202301 is rejected.
            if (IrapCorrente.AlMese < IrapCorrente.DalMese || IrapCorrente.Azienda == null) return;


            // The calculation runs on bridator own STA thread so the window stays responsive; STA is
            // needed because the report viewer is a WPF window.
            Thread t = new Thread(() =>
            {
                CaricaStampaIrap();
            });
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
        }

        public void CaricaStampaIrap()
        {
            // The button stays disabled for the whole calculation; it is re-enabled on the early
            // return for missing data and at the very end.
            btnIsEnabled = false;
            Riga = "Inizio calcolo";
            ObservableCollection<IrapStampa> listastampa = provider.CaricaIrap(IrapCorrente, this);
            if (listastampa == null)
            {
                btnIsEnabled = true;
                return;
            }
            decimal occupazione_precedente = 0;
            decimal occupazione = 0;
            // Occupation averages are loaded only for start years 2014 to 2021. For later years
            // both stay 0, so every "occupation grew" test below is false.
            if (IrapCorrente.AnnoInizio >= 2014 && IrapCorrente.AnnoInizio < 2022)
            {
                occupazione_precedente = provider.CaricaDatiOccupazionali(IrapCorrente.AnnoInizio - 1, this);
                occupazione = provider.CaricaDatiOccupazionali(IrapCorrente.AnnoInizio, this);
            }

            // When net deductions are excluded, none of the per-row deduction adjustments or the
            // top-five limit below are applied.
            if (!IrapCorrente.swEsclusioneDeduzioniNette)
            {
                foreach (IrapStampa o in listastampa)
                {
                    //Deduzione IRAP
                    if (IrapCorrente.AnnoInizio > 2022) {
                        // From 2023 on, a row keeps Deduzione1850 only while its residual cost is
                        // below its employee cost.
                        if (!o.Deduzione1850.IsNullOrZero() && o.CostoResiduo.ToDecimal() >= o.CostoDipendente.ToDecimal()) {
                            o.Deduzione1850 = null;
                        }
                    } else { 
                        // Up to 2022, a row keeps Deduzione1850 only if it is at least
                        // Deduzione2Totale. Otherwise, if the average occupation rose, the
                        // occupation-increment deduction is computed for rows hired in the start
                        // year.
                        if (o.Deduzione2Totale.ToDecimal() > o.Deduzione1850.ToDecimal())
                        {

                            o.Deduzione1850 = null;

                        }
                        else if (occupazione > occupazione_precedente)
                        {
                            if (o.DataAssunzione.Year == IrapCorrente.AnnoInizio)
                            {
                                if (!o.GiorniI.IsNullOrZero())
                                {
                                    // Pro-rata share of 15000 over a 365-day year, rounded to 2
                                    // decimals. For example, 73 days gives 15000*73/365 = 3000.00.
                                    o.DeduzioneIncrementoOccupazionale = Arrotonda((Decimal)15000 * (o.GiorniI ?? 0) / 365, 2);
                                }
                            }
                        }
                    }
                }
                // Sorting descending puts the largest Deduzione1850 values first and null values
                // last, ready for the counting loop below.
                listastampa = new ObservableCollection<IrapStampa>(listastampa.OrderByDescending(o => o.Deduzione1850));

                // The counter num increases on each row that still has a value, and once it passes
                // 5 the value is cleared. For example, with seven non-null rows, the sixth and
                // seventh lose Deduzione1850.
                int count = 0, num = 0;
                while (count < listastampa.Count)
                {
                    if (listastampa[count].Deduzione1850 != null) num++;
                    if (num > 5)
                        listastampa[count].Deduzione1850 = null;
                    count++;
                }
            }
            // Collaborators' INAIL share is totalled before the rows are changed; it is later
            // subtracted from the INAIL footer for years before 2022.
            decimal? CtrInailCaricoCollaboratori = listastampa.Select(x => x.CtrInailCaricoCollaboratori).Sum();
            decimal? Ccp;
            foreach (IrapStampa o in listastampa)
            {
                if (IrapCorrente.AnnoInizio < 2022) { 
                    // Before 2022, net deductions are Deduzione1Totale plus Deduzione2Totale
                    // capped at the employee cost, plus the occupation increment. The total is
                    // then capped again at the employee cost.
                    o.DeduzioniNette = o.Deduzione1Totale.AggiungiValore(o.Deduzione2Totale > o.CostoDipendente && (o.Deduzione2Totale != null && o.CostoDipendente != null) ? o.CostoDipendente : o.Deduzione2Totale);
                    o.DeduzioniNette = o.DeduzioniNette.AggiungiValore(o.DeduzioneIncrementoOccupazionale);

                    if (o.DeduzioniNette > o.CostoDipendente && o.DeduzioniNette != null && o.CostoDipendente != null)
                        o.DeduzioniNette = o.CostoDipendente;
                }

                // Sum of the three deductions. Whatever exceeds the employee cost is recorded as
                // Eccedenze. For example, 8000+5000 against a cost of 10000 gives 3000.
                Ccp = o.Deduzione1Totale.AggiungiValore(o.Deduzione2Totale);
                Ccp = Ccp.AggiungiValore(o.DeduzioneIncrementoOccupazionale);
                if (!Ccp.IsNullOrZero() && Ccp > o.CostoDipendente)
                    o.Eccedenze = Ccp.SottraiValore(o.CostoDipendente);
                // Before 2022, the deduction base pere is Deduzione2Totale plus the increment plus
                // Deduzione1Totale; from 2022 on it is Deduzione1Totale alone.
                decimal? pere = null;
                if (IrapCorrente.AnnoInizio < 2022) pere = o.Deduzione2Totale.AggiungiValore(o.DeduzioneIncrementoOccupazionale);
                pere = pere.AggiungiValore(o.Deduzione1Totale);

                // Calcolo del costo residuo in funzione dell'anno e del tipo assunzione
                if (IrapCorrente.AnnoInizio < 2022) { 
                    // Hires of type "I" get a residual cost of the employee cost minus pere, but
                    // only when both are non-zero and the cost is larger.
                    if (!o.CostoDipendente.IsNullOrZero() && !pere.IsNullOrZero() && o.CostoDipendente > pere && o.TipoAssunzione == "I")
                    {
                        o.NumeroCostoResiduo = 1;
                        o.CostoResiduo = o.CostoDipendente.SottraiValore(pere);
                    }
                    else if (IrapCorrente.AnnoInizio >= 2016 && o.swDeduzioneIrapStagionali && !o.CostoDipendente.IsNullOrZero() && o.CostoDipendente.ToDecimal() > pere.ToDecimal())
                    {
                        // Seasonal rows from 2016 use net deductions instead of pere. For example,
                        // a cost of 20000 with net deductions of 5000 gives 15000*0.70 = 10500, or
                        // 15000 for 2018, where the quota is 1.
                        pere = o.DeduzioniNette;
                        o.NumeroCostoResiduo = 1;
                        decimal quota = (Decimal)0.70;
                        if (IrapCorrente.AnnoInizio == 2018)
                            quota = (Decimal)1;
                        o.CostoResiduo = Arrotonda((o.CostoDipendente.SottraiValore(pere).ToDecimal() * quota), 2);
                    }
                }
                else {
                    // From 2022 on, residual cost is set only for rows with a cost and with
                    // neither an apprentice nor a disabled deduction.
                    if (!o.CostoDipendente.IsNullOrZero() && o.DeduzioneApprendisti.IsNullOrZero() && o.DeduzioneDisabili.IsNullOrZero()) { 
                        if (o.TipoAssunzione == "I")
                        {
                            o.CostoResiduo = o.CostoDipendente;
                        }
                        
                        else if (o.TipoAssunzione != "C" && IrapCorrente.AnnoInizio >= 2022 && o.swDeduzioneIrapStagionali)
                        {                        
                            pere = o.DeduzioniNette;                        
                            o.NumeroCostoResiduo = 1;

                            decimal quota = (Decimal)0.70;
                            // The seasonal base is cost minus INAIL minus Deduzione1850, taken at
                            // 70%. For example, (20000-500-0)*0.70 = 13650.00, stored both as
                            // residual cost and as seasonal residual cost.
                            decimal valoreCostoResiduo = o.CostoDipendente.ToDecimal() - o.Inail.ToDecimal() - o.Deduzione1850.ToDecimal();
                            o.CostoResiduo = Arrotonda((valoreCostoResiduo * quota), 2);
                            o.CostoResiduoStagionali = Arrotonda((valoreCostoResiduo * quota), 2);
                        }
                    }
                    // Rows without a residual cost, and seasonal rows, carry their INAIL amount as
                    // the accident deduction, unless they have an apprentice or disabled
                    // deduction.
                    if (o.CostoResiduo.IsNullOrZero() || !o.CostoResiduoStagionali.IsNullOrZero() ) { 
                        o.DeduzioneInfortuni = o.Inail;
                        if (!o.DeduzioneApprendisti.IsNullOrZero() || !o.DeduzioneDisabili.IsNullOrZero()) o.DeduzioneInfortuni = null;
                    }
                }
                // The 1 flags mark which deduction types a row has; they are set from the presence
                // of a value, even when that value is zero.
                if (o.Deduzione1Totale != null) o.Deduzioni1 = 1;
                if (o.Deduzione2Totale != null) o.Deduzioni2 = 1;
                if (o.DeduzioneIncrementoOccupazionale != null) o.Deduzioni3 = 1;
                if (IrapCorrente.swEsclusioneDeduzioniNette) o.DeduzioniNette = null;
            }

            // The INAIL total shown in the footer is the provider's amount plus the CtrEnpaia
            // contributions of all rows.
            decimal? inail = provider.CaricaInail(IrapCorrente, this);
            // sommo i contributi enpaia di eventuali autonomi a inail
            inail = inail.AggiungiValore(listastampa.Select(x => x.CtrEnpaia).Sum());
            // The final row order is by region, then by hiring sequence, replacing the
            // deduction-based order used above.
            listastampa = new ObservableCollection<IrapStampa>(listastampa.OrderBy(o => o.IdRegione).ThenBy(o => o.ProgressivoAssunzione));
           
            Riga = string.Empty;
            
            // Named parameters passed to the report template together with the rows.
            List<ParametriReport> src = new List<ParametriReport>();
            ParametriReport aa = new ParametriReport();
            aa.Nome = "Intestazione";
            aa.Valore = "Azienda " + IrapCorrente.Azienda.RagionprineVane;
            src.Add(aa);

            ParametriReport intestazione = new ParametriReport();
            intestazione.Nome = "Intestazione1";
            intestazione.Valore = "Riepilogo dati IRAP dal " + InfoGlobali.DescrizioneMese(IrapCorrente.MeseInizio) + " " + IrapCorrente.AnnoInizio;
            intestazione.Valore += " al " + InfoGlobali.DescrizioneMese(IrapCorrente.MeseFine) + " " + IrapCorrente.AnnoFine;
            src.Add(intestazione);

            ParametriReport piede = new ParametriReport();
            piede.Nome = "Piede";
            if (IrapCorrente.AnnoInizio < 2022) { 
                piede.Valore = "     INAIL (IS1): ";
                // Before 2022, the footer shows INAIL net of the collaborators' share, and only
                // when the result is positive.
                inail = inail.SottraiValore(CtrInailCaricoCollaboratori);
                if (!inail.IsNullOrZero() && inail > 0)
                {
                    piede.Valore += inail;
                    if (!CtrInailCaricoCollaboratori.IsNullOrZero())
                        piede.Valore += "   (al netto delle quote a carico dei collaboratori)";
                }
                // The occupation averages are appended only when the current year's average
                // exceeds the previous year's, which can happen only for start years 2014 to 2021.
                if (occupazione > occupazione_precedente)
                {
                    piede.Valore += "   Media occupazionale " +
                                    (IrapCorrente.AnnoInizio - 1).ToString("0000") + ": " + occupazione_precedente.ToString("####.00").Trim() +
                                    "   media occupazionale " + IrapCorrente.AnnoInizio.ToString("0000") + ": " +
                                    occupazione.ToString("####.00").Trim();
                }
            }
            else
            {
                piede.Valore = "";
            }

            src.Add(piede);

            // calcolo Eccedenze (VE9)
            var eccedenze = listastampa.Select(x => x.Eccedenze).Sum();
            ParametriReport sq = new ParametriReport();
            sq.Nome = "Eccedenze";
            sq.Valore = "Eccedenze (IS9): ";
            if (!eccedenze.IsNullOrZero())
                sq.Valore += eccedenze.Value.ToString("#######.00");
            src.Add(sq);

            // calcolo Costo residuo stagionali (VE7 colonna 2)
            ParametriReport ss = new ParametriReport();
            ss.Nome = "CostoResiduoStagionali";
            ss.Valore = "Costo residuo stagionali (IS7 col.2): ";
            // The total covers seasonal rows of type "D". It is computed before the loop below
            // copies CostoResiduo into CostoResiduoStagionali for qualifying rows.
            if (IrapCorrente.AnnoFine >= 2016)
            {
                // Sum over a nullable sequence yields 0 rather than null when there are no values,
                // so reading Value is valid here.
                var costoResiduoStagionali = listastampa.Where(f => f.swDeduzioneIrapStagionali && f.TipoAssunzione == "D").Select(x => x.CostoResiduo).Sum();
                ss.Valore += costoResiduoStagionali.Value.ToString("#######.00");
                foreach (var g in listastampa)
                {
                    if (g.swDeduzioneIrapStagionali && g.TipoAssunzione == "D" && !g.GiorniD.IsNullOrZero() &&
                        g.DeduzioneApprendisti.IsNullOrZero() && g.Deduzione1850.IsNullOrZero() && g.DeduzioneDisabili.IsNullOrZero()) g.CostoResiduoStagionali = g.CostoResiduo;
                }
            }
            src.Add(ss);

            // incremento numero apprendisti
            foreach (var v in listastampa.Where(x => x.swApprendista))
                v.TipoAssunzione = "A";

            ParametriReport esclMaggior = new ParametriReport();
            esclMaggior.Nome = "EsclusioneMaggiorazioni";
            esclMaggior.Valore = "N";
            if (IrapCorrente.swEscludiMaggiorazioni) esclMaggior.Valore = "S";
            src.Add(esclMaggior);

            // Years before 2022 use the older report layout.
            var strRep = "IrapStampa.rdlc";
            if (IrapCorrente.AnnoInizio < 2022) strRep = "IrapStampaOld.rdlc";

            if (swRichiamoStampaEsterno)
            {
                ElsatixRepo drp = new ElsatixRepo("Irap", listastampa, strRep, src);
                drp.NomeExport = "IRAP";
                // The export folder is built from the server, the share, the company code padded
                // to 4 digits and the end year. For example, company 12 in 2023 goes under
                // "Azienda 0012\2023".
                drp.PathExport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\Azienda " + IrapCorrente.Azienda.Codice.ToString("0000") + "\\" + IrapCorrente.AnnoFine.ToString("0000");
                drp.ShowPDF();
                drp.Close();
            }
            else
            {
                ElsatixRepo drp = new ElsatixRepo("Irap", listastampa, strRep, src);
                drp.ShowDialog();
            }
            // Re-enables the print button once the report has been shown or exported.
            btnIsEnabled = true;
        }
        #endregion

        /// <summary>
        /// Chiude la pagina attiva corrente
        /// </summary>
        public void ChiudiPage()
        {
            // Closes the page registered under the key "Irap".
            InfoGlobali.ChiudiPagina("Irap");
        }

        internal void RicalcoloRivalutazione2012()
        {
            
            // Asks for confirmation first; any answer other than No proceeds.
            MessageBoxResult mbr = MessageBox.Show("Confermi il ricalcolo della rivalutazione di tutte le aziende per l'anno 2012?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (mbr == MessageBoxResult.No) return;

            // The recalculation runs on its own STA thread, like the IRAP print, and receives this
            // view-model.
            Thread t = new Thread(() =>
            {
                provider.Ricalcolo2012(this);
            });
            t.SetApartmentState(ApartmentState.STA);
            t.Start();

        }

        /// <summary>
        /// Loads the seasonal workers of the current company and start year and shows them in a
        /// dialog bound to this view-model.
        /// </summary>
        internal void MonitoraggioStagionali()
        {
            ListaAnagrafiche = provider.CaricaStagionali(IrapCorrente.Azienda.Id, IrapCorrente.AnnoInizio);


            WPFIrapStagionali w = new WPFIrapStagionali(this);
            w.ShowDialog();
            
            // Only an explicit false result abandons the changes.
            if (w.DialogResult.HasValue && !w.DialogResult.Value)
                return;

            // Changes are saved only when at least one worker has a work relationship whose
            // Selezione is set.
            if (ListaAnagrafiche.Count(x => x.ListaRapportiLavoro.FirstOrDefault(f => f.Selezione != null) != null) != 0)
                provider.AggiornaStagionali(ListaAnagrafiche);

            return;
        }

        public void Maxideduzione()
        {
            // The wait cursor is shown during the loads; the previous cursor is restored on the
            // early return and before the report is shown.
            var c = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            
            IrapCorrente.DalMese = (IrapCorrente.AnnoInizio * 100) + IrapCorrente.MeseInizio;
            IrapCorrente.AlMese = (IrapCorrente.AnnoFine * 100) + IrapCorrente.MeseFine;


            if (IrapCorrente.AlMese < IrapCorrente.DalMese || IrapCorrente.Azienda == null)
            {
                Mouse.OverrideCursor = c;
                return;
            }

            // Maxieduzione
            Irap.Model.Maxideduzione m = new Maxideduzione();
            provider.CaricaDatiOccupazionaliMaxideduzione(IrapCorrente.Azienda.Id, IrapCorrente.AnnoInizio, m);
            // Costs are compared only when the year-end count exceeds the yearly average both for
            // "I" workers and for the total workforce. Otherwise the report shows only the
            // occupation data loaded into m.
            if (m.NumeroTIFineAnno > m.MediaTIAnno && m.NumeroTOTFineAnno > m.MediaTOTAnno)
            {
                // The period is shifted back one year to load last year's rows, then restored.
                // Later readers of IrapCorrente depend on this restore.
                IrapCorrente.AnnoInizio -= 1;
                IrapCorrente.AnnoFine -= 1;
                IrapCorrente.DalMese = (IrapCorrente.AnnoInizio * 100) + IrapCorrente.MeseInizio;
                IrapCorrente.AlMese = (IrapCorrente.AnnoFine * 100) + IrapCorrente.MeseFine;

                // carica il monitoraggio dell'irap nell'anno precedente
                var spanppannoprec = provider.CaricaIrap(IrapCorrente, this);
                // Total employee cost excluding rows of type "C".
                m.CostoComplessivoAnnoPrecedente = spanppannoprec.Where(x => x.TipoAssunzione != "C").Sum(x => x.CostoDipendente).ToDecimal();

                IrapCorrente.AnnoInizio += 1;
                IrapCorrente.AnnoFine += 1;

                IrapCorrente.DalMese = (IrapCorrente.AnnoInizio * 100) + IrapCorrente.MeseInizio;
                IrapCorrente.AlMese = (IrapCorrente.AnnoFine * 100) + IrapCorrente.MeseFine;

                // carica il monitoraggio dell'irap nell'anno corrente
                var span = provider.CaricaIrap(IrapCorrente, this);
                m.CostoComplessivoAnno = span.Where(x => x.TipoAssunzione != "C").Sum(x => x.CostoDipendente).ToDecimal();
                m.IncrementoCostoComplessivo = m.CostoComplessivoAnno - m.CostoComplessivoAnnoPrecedente;
                // Cost of "I" hires in the start year, split below by the disadvantaged flag.
                m.CostoAssunzioniTIAnno = span.Where(x => x.TipoAssunzione == "I" && x.DataAssunzione.Year == IrapCorrente.AnnoInizio).Sum(x => x.CostoDipendente).ToDecimal();
                m.CostoAssunzioniTINonSvantaggiatiAnno = span.Where(x => x.TipoAssunzione == "I" && x.DataAssunzione.Year == IrapCorrente.AnnoInizio && x.swSvantaggiatoDlgs21623 == false).Sum(x => x.CostoDipendente).ToDecimal();
                m.CostoAssunzioniTISvantaggiatiAnno = span.Where(x => x.TipoAssunzione == "I" && x.DataAssunzione.Year == IrapCorrente.AnnoInizio && x.swSvantaggiatoDlgs21623 == true).Sum(x => x.CostoDipendente).ToDecimal();

                if (m.CostoAssunzioniTIAnno > 0)
                {
                    m.PercentualeCostoNonSvantaggiati = Arrotonda(m.CostoAssunzioniTINonSvantaggiatiAnno * 100 / m.CostoAssunzioniTIAnno, 2);
                    m.PercentualeCostoSvantaggiati = Arrotonda(m.CostoAssunzioniTISvantaggiatiAnno * 100 / m.CostoAssunzioniTIAnno, 2);
                    // IncrementoMinore is the smaller of the new "I" hires' cost and the growth in
                    // total cost.
                    m.IncrementoMinore = m.CostoAssunzioniTIAnno;
                    if (m.IncrementoCostoComplessivo < m.IncrementoMinore)
                    {
                        m.IncrementoMinore = m.IncrementoCostoComplessivo;
                    }
                    if (m.PercentualeCostoNonSvantaggiati != 0)
                    {
                        // Takes 20% of the non-disadvantaged share, and 30% of the disadvantaged
                        // share in the next step. For example, 50000 at 60% gives
                        // 50000*60*20/10000 = 6000.00, and 40% gives 50000*40*30/10000 = 6000.00.
                        m.CostoRapportatoNonSvantaggiati = Arrotonda(m.IncrementoMinore * m.PercentualeCostoNonSvantaggiati * 20 / 10000, 2);
                    }
                    if (m.PercentualeCostoSvantaggiati != 0)
                    {
                        m.CostoRapportatoSvantaggiati = Arrotonda(m.IncrementoMinore * m.PercentualeCostoSvantaggiati * 30 / 10000, 2);
                    }
                }
            }
            Mouse.OverrideCursor = c;
            List<ParametriReport> src = new List<ParametriReport>();
            src.Add(new ParametriReport { Nome = "Periodo", Valore = IrapCorrente.AnnoInizio.ToString() });
            src.Add(new ParametriReport { Nome = "Azienda", Valore = IrapCorrente.Azienda.RagionprineVane });
            // The report receives a single row holding all the computed values.
            ObservableCollection<Maxideduzione> msrc = new ObservableCollection<Maxideduzione>();
            msrc.Add(m);

            if (swRichiamoStampaEsterno)
            {
                // Uses the same export-or-dialog choice and folder layout as the IRAP print, with
                // a different export name and template.
                ElsatixRepo drp = new ElsatixRepo("Irap", msrc, "ComunicazioneDati.rdlc", src);
                drp.NomeExport = "MaxiDeduzioneDlgs216-23";
                drp.PathExport = "\\\\" + InfoGlobali.NomeServer + "\\" + 
                                 InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\Azienda " + 
                                 IrapCorrente.Azienda.Codice.ToString("0000") + "\\" + 
                                 IrapCorrente.AnnoFine.ToString("0000");
                drp.ShowPDF();
                drp.Close();
            }
            else
            {
                ElsatixRepo drp = new ElsatixRepo("Irap", msrc, "ComunicazioneDati.rdlc", src);
                drp.ShowDialog();
            }
        }


    }
}
