/*
 * Builds and shows an attendance statistics report for one company and period, grouped by
 * employment relationship. The constructor loads companies, settings, attendance codes and cost
 * centres from the provider and fills GPStatisticaPresenzeCorrente, the filter object the view
 * edits. StampaCommand starts a separate thread that loads daily data for that filter and sums
 * ordinary and overtime hours per employee. On the same thread it sums the hours for each
 * attendance code per employee, spreads them three per row over report pages, and builds grand
 * totals for each code. Every sum of hours goes through SommaOre, whose arithmetic depends on
 * DecimaliStampa.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Controlli.Command;
using GPStatisticaPresenze.DataAccess;
using Libreria;

namespace GPStatisticaPresenze.VVModel
{
    public class GPStatisticaPresenzeVVM : ZENRELORModel
    {
        #region Proprieta

        /// <summary>
        /// Data source for every list and for the daily data. It is set once in the constructor and
        /// used again at print time.
        /// </summary>
        GPStatisticaPresenzeProvider provider = null;

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }

        int mesecorrente;
        public int MeseCorrente 
        { 
            get { return mesecorrente; }
            set 
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        GPStatisticaPresenze.Model.Aziende aziendacorrente;
        public GPStatisticaPresenze.Model.Aziende AziendaCorrente
        { 
            get 
            {
                return aziendacorrente;
            }
            set 
            {
                // The setter also writes into GPStatisticaPresenzeCorrente, so that object must
                // exist before AziendaCorrente is assigned, or the setter throws on null.
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                GPStatisticaPresenzeCorrente.Azienda = value;
            }
        }

        ObservableCollection<GPStatisticaPresenze.Model.Aziende> laziende;
        public ObservableCollection<GPStatisticaPresenze.Model.Aziende> LAziende
        {
            get
            {
                return this.laziende;
            }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        ObservableCollection<GPStatisticaPresenze.Model.Dgpresenze> listadgpresenze;
        public ObservableCollection<GPStatisticaPresenze.Model.Dgpresenze> ListaDGPresenze
        {
            get
            {
                return listadgpresenze;
            }
            set
            {
                listadgpresenze = value;
                OnPropertyChanged("ListaDGPresenze");
            }
        }

        GPStatisticaPresenze.Model.Dgpresenze dgpresenzecorrente;
        public GPStatisticaPresenze.Model.Dgpresenze DGPresenzeCorrente
        {
            get
            {
                return dgpresenzecorrente;
            }
            set
            {
                dgpresenzecorrente = value;
                OnPropertyChanged("DGPresenzeCorrente");
            }
        }

        ObservableCollection<GPStatisticaPresenze.Model.Presenzecodici> listapresenzecodici;
        public ObservableCollection<GPStatisticaPresenze.Model.Presenzecodici> ListaPresenzeCodici
        {
            get
            {
                return listapresenzecodici;
            }
            set
            {
                listapresenzecodici = value;
                OnPropertyChanged("ListaPresenzeCodici");
            }
        }

        /// <summary>
        /// Holds the Clone() results of the attendance codes, sorted by Descrizione. Only this list
        /// is read for IsSelected, while Codice, Descrizione and swInputOre are always looked up in
        /// ListaPresenzeCodici.
        /// </summary>
        GPStatisticaPresenze.Model.ObservablePresenzecodiciList listapresenzecodicicombo;
        public GPStatisticaPresenze.Model.ObservablePresenzecodiciList ListaPresenzeCodiciCombo
        {
            get
            {
                return listapresenzecodicicombo;
            }
            set
            {
                listapresenzecodicicombo = value;
                OnPropertyChanged("ListaPresenzeCodiciCombo");
            }
        }

        /// <summary>
        /// Filter object for the print. It carries the period, company, cost centre, attendance
        /// code and the sw flags, and it is passed whole to CaricaGPDatiGiornalieri.
        /// </summary>
        GPStatisticaPresenze.Model.GPStatisticaPresenze gpstatisticapresenzecorrente;
        public GPStatisticaPresenze.Model.GPStatisticaPresenze GPStatisticaPresenzeCorrente
        {
            get
            {
                return gpstatisticapresenzecorrente;
            }
            set
            {
                gpstatisticapresenzecorrente = value;
                OnPropertyChanged("GPStatisticaPresenzeCorrente");
            }
        }

        /// <summary>
        /// Divisor for the minutes of a TimeSpan in SommaOre. With 100, minutes stay as hundredths,
        /// as in an hours.minutes reading. With 60 they become a true decimal fraction of an hour.
        /// </summary>
        public decimal DecimaliStampa { get; set; }

        string rigastato = null;
        public string RigaStato
        { 
            get 
            {
                return rigastato;
            }
            set 
            {
                rigastato = value;
                OnPropertyChanged("RigaStato");
            }
        }

        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacentricosto;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCentriCosto
        {
            get
            {
                return listacentricosto;
            }
            set
            {
                listacentricosto = value;
                OnPropertyChanged("ListaCentriCosto");
            }
        }
        #endregion

        #region Costruttori

        public GPStatisticaPresenzeVVM(GPStatisticaPresenzeProvider provider)
        {
            this.provider = provider;
            // Fills mese and anno from the global settings, and the default period is built from
            // them below.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            LAziende = this.provider.CaricaAziende();
            GPStatisticaPresenzeCorrente = new Model.GPStatisticaPresenze();
            // AziendaCorrente has not been assigned yet, so this stores its current value until
            // the user picks a company through the setter.
            GPStatisticaPresenzeCorrente.Azienda = AziendaCorrente;
            GPStatisticaPresenzeCorrente.DallaData = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // AddMonths(1) gives the 1st of the next month, and minus one day gives the last day
            // of this month, so month 4 yields a period from the 1st to the 30th.
            GPStatisticaPresenzeCorrente.AllaData = GPStatisticaPresenzeCorrente.DallaData.AddMonths(1).AddDays(-1);
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            ListaDGPresenze = this.provider.CaricaDgpresenze();
            ListaPresenzeCodici = this.provider.CaricaPresenzeCodici();
            ListaPresenzeCodiciCombo = new Model.ObservablePresenzecodiciList();
            // The combo gets separate copies in alphabetical order, so ticking items there changes
            // only ListaPresenzeCodiciCombo.
            foreach (Model.Presenzecodici record in ListaPresenzeCodici.OrderBy(z => z.Descrizione)) ListaPresenzeCodiciCombo.Add((Model.Presenzecodici)record.Clone());
            ListaCentriCosto = this.provider.CaricaCentriCosto();
            // The general settings row is the one without an employment relationship, and bridator flag
            // decides how minutes are converted.
            DGPresenzeCorrente = ListaDGPresenze.FirstOrDefault(z => z.IdRapportiLavoro == null);
            GPStatisticaPresenzeCorrente.DgPresenze = DGPresenzeCorrente;
            // Example: 1:45 adds 1.45 with the default 100, and 1.75 when the flag switches the
            // divisor to 60.
            DecimaliStampa = 100;
            if (DGPresenzeCorrente.swStatisticheDecimali == true) DecimaliStampa = 60;
        }

        #endregion

        #region Metodi

        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda wpf = new GestioneAnagrafica.WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendacorrente = wpf.ShowDialog();
            // A cancelled search returns null and leaves the globals unchanged.
            if (aziendacorrente == null) return;
            // Only the global company id and name are updated here. AziendaCorrente changes when
            // CaricaAzienda is called with an id.
            Libreria.InfoGlobali.IdAziendaCorrente = (short)aziendacorrente.Id;
            Libreria.InfoGlobali.AziendaCorrente = aziendacorrente.RagionprineVane;
        }

        public void CaricaAzienda(short idAzienda)
        {
            // Looks the id up in the list loaded at construction, and gives null when it is not
            // there.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }
        #endregion

        #region Stampa

        void Stampa()
        { 
            // WPF windows need a single-threaded apartment, so the report is built and shown on
            // bridator own STA thread. ShowDialog then blocks only that thread, not the page the
            // command came from.
            System.Threading.Thread Metodo = new System.Threading.Thread(() =>
            {
                CaricaStampaGPStatisticaPresenze();
            });
            Metodo.SetApartmentState(System.Threading.ApartmentState.STA);
            Metodo.Start();
        }

        void CaricaStampaGPStatisticaPresenze()
        {
            // Amount added per daily detail when absence codes are counted in days instead of
            // hours.
            int incrementogiorno = 1;
            int pagina;
            // A specific attendance code cannot be combined with hiding justificatives or hiding
            // surcharges. The check shows a message and stops before any data is loaded.
            if (GPStatisticaPresenzeCorrente.CodicePresenza != null && (GPStatisticaPresenzeCorrente.swNoGiustificativi || GPStatisticaPresenzeCorrente.swNoMaggiorazioni))
            {
                System.Windows.MessageBox.Show("Verificare gli indicatori. Non possono coesistere no maggiorazione, no giustificativo con codice presenza", InfoGlobali.TitoloMessaggio);
                return;
            }
            GPStatisticaPresenzeCorrente.RigaStato = "Carico dati";
            var listadatigiornalieri = provider.CaricaGPDatiGiornalieri(GPStatisticaPresenzeCorrente);
            // With no daily rows, nothing is built or shown, and RigaStato keeps the "Carico dati"
            // text.
            if (listadatigiornalieri.Count() == 0) return;
            List<object> ListaSupporto = new List<object>();
            ObservableCollection<Model.StampaStatisticaPresenze> datistampa = new ObservableCollection<Model.StampaStatisticaPresenze>();
            ObservableCollection<Model.StampaStatisticaPresenze> datistampatotali = new ObservableCollection<Model.StampaStatisticaPresenze>();
            ObservableCollection<Model.StampaStatisticaPresenzeDettaglio> dettaglio = new ObservableCollection<Model.StampaStatisticaPresenzeDettaglio>();
            ObservableCollection<Model.StampaStatisticaPresenzeDettaglio> dettagliototali = new ObservableCollection<Model.StampaStatisticaPresenzeDettaglio>();

            // A chosen cost centre replaces the list with only the rows whose IdCentroCosto
            // matches. The filter is applied in memory after loading.
            if (GPStatisticaPresenzeCorrente.CentroCosto != null) listadatigiornalieri = new ObservableCollection<Model.GPDatiGiornalieri>(listadatigiornalieri.Where(z => z.IdCentroCosto == GPStatisticaPresenzeCorrente.CentroCosto.Id));

            foreach (Model.GPDatiGiornalieri record in listadatigiornalieri)
            {
                GPStatisticaPresenzeCorrente.RigaStato = record.RagionprineVane;
                // One totals record per IdRapportoLavoro. Later daily rows of the same
                // relationship add to the record created for its first row.
                Model.StampaStatisticaPresenze recordstampa = datistampatotali.FirstOrDefault(z => z.IdRapportoLavoro == record.IdRapportoLavoro);
                if (recordstampa == null)
                {
                    recordstampa = new Model.StampaStatisticaPresenze();
                    recordstampa.IdRapportoLavoro = record.IdRapportoLavoro;
                    recordstampa.ProgressivoAssunzione = record.ProgressivoAssunzione;
                    recordstampa.RagionprineVane = record.RagionprineVane;
                    recordstampa.OreOrdinarie = 0;
                    recordstampa.OreStraordinario = 0;
                    recordstampa.StampaStatisticaPresenzeDettaglio = new ObservableCollection<Model.StampaStatisticaPresenzeDettaglio>();
                    datistampatotali.Add(recordstampa);
                }
                // Ordinary hours come from OreLavorate. The eight overtime fields that follow are
                // all folded into the single OreStraordinario total.
                recordstampa.OreOrdinarie = SommaOre(recordstampa.OreOrdinarie, record.OreLavorate);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinario);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioSuccessivo);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioFestive);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioFestiveNotturno);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioNotturno);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioNotturnoSuccessivo);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioSabato);
                recordstampa.OreStraordinario = SommaOre(recordstampa.OreStraordinario, record.OreStraordinarioSabatoSuccessivo);
                foreach (Model.GPDatiGiornalieriDettaglio recorddett in record.GPDatiGiornalieriDettaglio)
                {
                    // When no code is ticked in the combo, every detail is kept. As soon as one is
                    // ticked, only details whose code is ticked are summed.
                    if (ListaPresenzeCodiciCombo.Where(z => z.IsSelected == true).Count() > 0)
                    {
                        if (ListaPresenzeCodiciCombo.FirstOrDefault(z => z.IsSelected == true && z.Id == recorddett.IdPresenzeCodici) == null) continue;
                    }
                    // Details are grouped by the pair of code and Tipo, so the same code can
                    // appear once as "G" and once as "M".
                    Model.StampaStatisticaPresenzeDettaglio recorddettaglio = recordstampa.StampaStatisticaPresenzeDettaglio.FirstOrDefault(z => z.IdPresenzeCodici1 == recorddett.IdPresenzeCodici && z.Tipo == recorddett.Tipo);
                    if (recorddettaglio == null)
                    {
                        recorddettaglio = new Model.StampaStatisticaPresenzeDettaglio();
                        recordstampa.StampaStatisticaPresenzeDettaglio.Add(recorddettaglio);
                        recorddettaglio.Tipo = recorddett.Tipo;
                        recorddettaglio.IdPresenzeCodici1 = recorddett.IdPresenzeCodici;
                        recorddettaglio.Ore1 = 0;
                    }
                    // In day mode, an absence code that is not entered in hours adds one per daily
                    // detail instead of bridator hours. Three daily rows for such a code give 3, not a
                    // sum of times. Everything else goes through SommaOre.
                    if (GPStatisticaPresenzeCorrente.swGiustificativiGiorni == true && recorddett.Tipo == "G" && ListaPresenzeCodici.FirstOrDefault(z => z.Id == recorddett.IdPresenzeCodici).swInputOre == false) recorddettaglio.Ore1 = recorddettaglio.Ore1 + incrementogiorno; else recorddettaglio.Ore1 = SommaOre(recorddettaglio.Ore1, recorddett.Ore);
                }
            }

            foreach (Model.StampaStatisticaPresenze recordstampatotale in datistampatotali)
            {
                // Page numbering restarts at 1 for each employee.
                pagina = 1;
                recordstampatotale.Pagina = pagina;
                // Page 1 is the totals record itself. It is added even when justificatives are
                // hidden, so the surcharge pass below can still find it by Pagina.
                datistampa.Add(recordstampatotale);

                Model.StampaStatisticaPresenze datistampapagina = recordstampatotale;
                if (GPStatisticaPresenzeCorrente.swNoGiustificativi == false)
                {
                    if (recordstampatotale.StampaStatisticaPresenzeDettaglio.Count() > 0)
                    {
                        var dettaglioG = recordstampatotale.StampaStatisticaPresenzeDettaglio.Where(z => z.Tipo == "G");
                        int riga = 1;
                        foreach (Model.StampaStatisticaPresenzeDettaglio recordG in dettaglioG)
                        {
                            // Each page has three "G" slots. For example, five codes fill slots 1
                            // to 3 on page 1, and the 4th code opens page 2 with riga reset to 1,
                            // so codes 4 and 5 go into slots 1 and 2 of page 2.
                            if (riga > 3)
                            {
                                riga = 1;
                                pagina = pagina + 1;
                                Model.StampaStatisticaPresenze recordstampa = new Model.StampaStatisticaPresenze();
                                recordstampa.IdRapportoLavoro = recordstampatotale.IdRapportoLavoro;
                                recordstampa.ProgressivoAssunzione = recordstampatotale.ProgressivoAssunzione;
                                recordstampa.Pagina = pagina;
                                recordstampa.RagionprineVane = recordstampatotale.RagionprineVane;
                                recordstampa.StampaStatisticaPresenzeDettaglio = new ObservableCollection<Model.StampaStatisticaPresenzeDettaglio>();
                                datistampa.Add(recordstampa);
                                datistampapagina = recordstampa;
                            }
                            string codicepresenza = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordG.IdPresenzeCodici1).Codice;
                            // Properties are chosen by name through reflection, so the model must
                            // expose CodicePresenzaG1..3 and OreCodicePresenzaG1..3. A fourth slot
                            // never happens because riga is reset after 3.
                            datistampapagina.GetType().GetProperty("CodicePresenzaG" + riga.ToString("0")).SetValue(datistampapagina, codicepresenza, null);
                            datistampapagina.GetType().GetProperty("OreCodicePresenzaG" + riga.ToString("0")).SetValue(datistampapagina, (decimal)recordG.Ore1.Value, null);
                            riga++;
                            // dettaglio collects grand totals across all employees, keyed only by
                            // code id, and each employee's hours for the code are added to one
                            // shared entry.
                            Model.StampaStatisticaPresenzeDettaglio recorddettaglio = dettaglio.FirstOrDefault(z => z.IdPresenzeCodici1 == recordG.IdPresenzeCodici1);
                            if (recorddettaglio == null)
                            {
                                recorddettaglio = new Model.StampaStatisticaPresenzeDettaglio();
                                recorddettaglio.IdPresenzeCodici1 = recordG.IdPresenzeCodici1;
                                recorddettaglio.CodicePresenza1 = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordG.IdPresenzeCodici1).Codice;
                                // The "-GG" suffix marks a code whose total is a count of days
                                // rather than hours.
                                if (GPStatisticaPresenzeCorrente.swGiustificativiGiorni == true && ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordG.IdPresenzeCodici1).swInputOre == false) recorddettaglio.CodicePresenza1 = recorddettaglio.CodicePresenza1 + "-GG";
                                recorddettaglio.DescrizionePresenza1 = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordG.IdPresenzeCodici1).Descrizione;
                                recorddettaglio.Tipo = "G";
                                recorddettaglio.Ore1 = 0;
                                dettaglio.Add(recorddettaglio);
                            }
                            recorddettaglio.Ore1 = recorddettaglio.Ore1 + recordG.Ore1;
                        }
                    }
                }
            }

            // Surcharge codes use three "M" slots per page in the same way, and each employee
            // starts again from their own page 1.
            if (GPStatisticaPresenzeCorrente.swNoMaggiorazioni == false)
            {
                foreach (Model.StampaStatisticaPresenze record in datistampatotali)
                {
                    pagina = 1;
                    Model.StampaStatisticaPresenze datistampapagina = record;
                    if (record.StampaStatisticaPresenzeDettaglio.Count() > 0)
                    {
                        var dettaglioM = record.StampaStatisticaPresenzeDettaglio.Where(z => z.Tipo == "M");
                        int riga = 1;
                        foreach (Model.StampaStatisticaPresenzeDettaglio recordM in dettaglioM)
                        {
                            if (riga > 3)
                            {
                                riga = 1;
                                pagina = pagina + 1;
                                // Reuses a page already created by the justificative pass for the
                                // same employee and page number. A new page is created only when
                                // the justificatives did not need that many.
                                Model.StampaStatisticaPresenze recordstampa = datistampa.FirstOrDefault(z => z.IdRapportoLavoro == record.IdRapportoLavoro && z.Pagina == pagina);
                                if (recordstampa == null)
                                {
                                    recordstampa = new Model.StampaStatisticaPresenze();
                                    recordstampa.IdRapportoLavoro = record.IdRapportoLavoro;
                                    recordstampa.ProgressivoAssunzione = record.ProgressivoAssunzione;
                                    recordstampa.Pagina = pagina;
                                    recordstampa.RagionprineVane = record.RagionprineVane;
                                    recordstampa.StampaStatisticaPresenzeDettaglio = new ObservableCollection<Model.StampaStatisticaPresenzeDettaglio>();
                                    // Example: one "G" code and five "M" codes give page 1 with G1
                                    // and M1 to M3, plus a new page 2 holding M4 and M5 in slots
                                    // M1 and M2.
                                    datistampa.Add(recordstampa);
                                }
                                datistampapagina = recordstampa;
                            }
                            string codicepresenza = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordM.IdPresenzeCodici1).Codice;
                            datistampapagina.GetType().GetProperty("CodicePresenzaM" + riga.ToString("0")).SetValue(datistampapagina, codicepresenza, null);
                            datistampapagina.GetType().GetProperty("OreCodicePresenzaM" + riga.ToString("0")).SetValue(datistampapagina, (decimal)recordM.Ore1.Value, null);
                            riga++;
                            Model.StampaStatisticaPresenzeDettaglio recorddettaglio = dettaglio.FirstOrDefault(z => z.IdPresenzeCodici1 == recordM.IdPresenzeCodici1);
                            if (recorddettaglio == null)
                            {
                                recorddettaglio = new Model.StampaStatisticaPresenzeDettaglio();
                                recorddettaglio.IdPresenzeCodici1 = recordM.IdPresenzeCodici1;
                                recorddettaglio.CodicePresenza1 = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordM.IdPresenzeCodici1).Codice;
                                recorddettaglio.DescrizionePresenza1 = ListaPresenzeCodici.FirstOrDefault(z => z.Id == recordM.IdPresenzeCodici1).Descrizione;
                                recorddettaglio.Tipo = "M";
                                recorddettaglio.Ore1 = 0;
                                dettaglio.Add(recorddettaglio);
                            }
                            recorddettaglio.Ore1 = recorddettaglio.Ore1 + recordM.Ore1;
                        }
                    }
                };


            }

            // Justificative totals are packed first, then surcharges. Each call starts a fresh
            // row, so one row never mixes the two kinds.
            RicalcolaTotali(dettaglio.Where(z => z.Tipo == "G"), dettagliototali);
            RicalcolaTotali(dettaglio.Where(z => z.Tipo == "M"), dettagliototali);

            GPStatisticaPresenzeCorrente.RigaStato = string.Empty;
            var listaparam = new List<Main.ParametriReport>();
            Main.ParametriReport parametri = new Main.ParametriReport();
            parametri.Nome = "Intestazione";
            parametri.Valore =
            "Statistica presenza dal " + GPStatisticaPresenzeCorrente.DallaData.ToShortDateString() + " al " + GPStatisticaPresenzeCorrente.AllaData.ToShortDateString();
            listaparam.Add(parametri);
            parametri = new Main.ParametriReport();
            parametri.Nome = "Intestazione1";
            parametri.Valore = "Azienda " + GPStatisticaPresenzeCorrente.Azienda.RagionprineVane;
            listaparam.Add(parametri);
            // Pages of the same employee come out together because rows are sorted by name. The
            // ordering is a LINQ stable sort, so pages added earlier stay first.
            datistampa = new ObservableCollection<Model.StampaStatisticaPresenze>(datistampa.OrderBy(z => z.RagionprineVane));
            // The report receives the page rows first and the code totals second.
            ListaSupporto.Add(datistampa);
            ListaSupporto.Add(dettagliototali);
            System.Windows.Window report = new Main.ElsatixRepo("GPStatisticaPresenze", ListaSupporto, "GPStatisticaPresenzeStampa.rdlc", listaparam, true);
            // ShowDialog blocks only the STA thread started by Stampa, until the report window
            // closes.
            report.ShowDialog();
        }

        /// <summary>
        /// Packs the per-code totals into rows of up to three codes, in CodicePresenza1 order. It
        /// writes slot i through the reflected properties IdPresenzeCodiciN, CodicePresenzaN,
        /// DescrizionePresenzaN and OreN.
        /// </summary>
        void RicalcolaTotali(IEnumerable<Model.StampaStatisticaPresenzeDettaglio> listaorigine, ObservableCollection<Model.StampaStatisticaPresenzeDettaglio> listadestinazione)
        {
            int i = 0; // Il contatore mi serve per controllare che sia stata creata una nuova riga nuova oppure continuare la stessa
            foreach (Model.StampaStatisticaPresenzeDettaglio record in listaorigine.OrderBy(z => z.CodicePresenza1))
            {
                Model.StampaStatisticaPresenzeDettaglio recordnuovo = listadestinazione.LastOrDefault();
                // i is 0 on entry, so the first record of each call opens a new row. After slot 3,
                // i is 4 and forces another row. Example: five codes give one row with slots 1 to
                // 3 and a second row with slots 1 and 2.
                if (recordnuovo == null || i == 0 || i > 3)
                {
                    recordnuovo = new Model.StampaStatisticaPresenzeDettaglio();
                    recordnuovo.Tipo = record.Tipo;
                    listadestinazione.Add(recordnuovo);
                    i = 1;
                }
                recordnuovo.GetType().GetProperty("IdPresenzeCodici" + i.ToString("0")).SetValue(recordnuovo, record.IdPresenzeCodici1, null);
                recordnuovo.GetType().GetProperty("CodicePresenza" + i.ToString("0")).SetValue(recordnuovo, record.CodicePresenza1, null);
                recordnuovo.GetType().GetProperty("DescrizionePresenza" + i.ToString("0")).SetValue(recordnuovo, record.DescrizionePresenza1, null);
                recordnuovo.GetType().GetProperty("Ore" + i.ToString("0")).SetValue(recordnuovo, record.Ore1, null);
                i++;
            }

        }

        /// <summary>
        /// Adds a TimeSpan to a running total and returns the new total. When origine is one that
        /// Libreria.FunzioniNumeriche.IsNullOrZero reports, destinazione is returned as it came in,
        /// still null if it was null. Otherwise a null total starts from 0.
        /// </summary>
        decimal? SommaOre(decimal? destinazione, TimeSpan? origine)
        {
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(origine))
            {
                if (!destinazione.HasValue) destinazione = 0;
                TimeSpan oretotali = origine.Value;
                decimal daaggiungere;
                // Only the Hours and Minutes components of the TimeSpan are used. The minutes are
                // divided by DecimaliStampa and rounded to two places.
                daaggiungere = oretotali.Hours;
                if (oretotali.Minutes != 0) 
                    daaggiungere = daaggiungere + Math.Round((decimal)oretotali.Minutes / DecimaliStampa, 2);
                if (DecimaliStampa == 100)
                {
                    // Se ore 10:30 +  9:40
                    // Ok: 10.5 = 10,30 - 19.40 = 19,40 
                    // KO: 10.60 + 9.40 = 20 : Devo calcolare le ore intere
                    decimal oremaggiori = destinazione.Value;
                    // In the hours.minutes form, two fractions that together pass 0.60 carry an
                    // hour. For 10.30 + 9.40 the fractions sum to 0.70, so 0.4 is added to 9.40,
                    // giving 10.30 + 9.80 = 20.10, which is 20 hours 10 minutes.
                    if (oremaggiori - (int)oremaggiori + (daaggiungere - (int)daaggiungere) > (decimal)0.60) daaggiungere = daaggiungere + (decimal)0.4;
                }
                destinazione = destinazione + daaggiungere;
                // A sum whose fraction is exactly .60 is not caught by the carry above, for
                // example 10.30 + 9.30 = 19.60. ControlloOra turns that into 20.
                if (DecimaliStampa == 100) ControlloOra(ref destinazione);

            }
            return destinazione;
        }

        /// <summary>
        /// Normalises a total in hours.minutes form so its fractional part stays below .60. It
        /// changes the value in place through ref.
        /// </summary>
        void ControlloOra(ref decimal? destinazione)
        {
            decimal minuti;
            // An exact .60 becomes the next whole hour, for example 19.60 becomes 20.
            if (destinazione - (int)destinazione.Value == (decimal)0.60) destinazione = (int)destinazione.Value + 1;
            minuti = destinazione.Value;
            minuti = (minuti - (int)minuti) * 100;
            if (minuti >= 60)
            {
                // Any other overflow of minutes is carried. For 19.75, minuti is 75, which becomes
                // 1 + 15/100 = 1.15, and the total becomes 20.15.
                minuti = 1 + (minuti - 60) / 100;
                destinazione = Math.Round((int)destinazione.Value + minuti, 2);
            }
        }

        #endregion

        void ChiudiPage()
        {
            // The page is closed through the global helper, using the same key string that names
            // this statistic.
            Libreria.InfoGlobali.ChiudiPagina("GPStatisticaPresenze");
        }
    }
}
