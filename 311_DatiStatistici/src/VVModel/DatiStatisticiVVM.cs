/*
 * Drives a screen that prints payroll statistics and accrual reports for one company. The
 * constructor reads the current month and year, asks for a company if none is set, loads companies
 * and cost centres from DatiStatisticiProvider, and fills the fixed lists of report types and
 * print orders. The print command runs CaricaStampaDatiStatistici on a separate STA thread. That
 * method loads rows through the provider, builds two header parameters and opens an ElsatixRepo
 * report chosen by the type code. For the two-year report it first tallies employees into several
 * in-memory tables and hands all of them to a single report. DatiStatisticiCorrente holds the
 * user's choices and is read at every step, while Riga and btnIsEnabled change during a print.
 */
using Controlli.Command;
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using DatiStatistici.DataAccess;
using DatiStatistici;
using DatiStatistici.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Main;
using LibreriaPaghe.DataAccess;
using System.Windows;
using System.Threading;

namespace DatiStatistici.VVModel
{
    /// <summary>
    /// View model for the statistics screen. Each property setter calls the inherited
    /// OnPropertyChanged with the property name written as a string literal, so renaming a property
    /// also means changing that literal, or bound views stop refreshing.
    /// </summary>
    public class DatiStatisticiVVM : ZENRELORModel
    {
        #region Proprieta' e campi
        /// <summary>
        /// Assigned only in the constructor's else branch, so it stays null when no company could
        /// be resolved. Its can-execute delegate always returns true. While a print runs,
        /// btnIsEnabled is the only flag this class changes.
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }
        /// <summary>
        /// Also assigned only when a company was found. It routes to ChiudiPage, the same method
        /// the constructor calls directly when there is no company.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }

        /// <summary>
        /// Filled once by the constructor from the provider. It is used to turn the numeric
        /// IdAziendaCorrente into the Aziende object stored in DatiStatisticiCorrente.Azienda.
        /// </summary>
        ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get
            {
                return this.listaaziende;
            }
            set
            {
                this.listaaziende = value;
                base.OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// Stays unset until CaricaAttivita runs. It is reloaded for the selected company each time
        /// that method is called.
        /// </summary>
        ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return this.listaattivita;
            }
            set
            {
                this.listaattivita = value;
                base.OnPropertyChanged("ListaAttivita");
            }
        }

        /// <summary>
        /// Loaded once in the constructor through a provider call that takes no company argument,
        /// so this class does not filter the list when the company changes.
        /// </summary>
        ObservableCollection<CentroCosto> listacentricosto;
        public ObservableCollection<CentroCosto> ListaCentriCosto
        {
            get
            {
                return this.listacentricosto;
            }
            set
            {
                this.listacentricosto = value;
                base.OnPropertyChanged("ListaCentriCosto");
            }
        }

        /// <summary>
        /// The selection object shared by every step. It carries company, activity, cost centre,
        /// type, print order, month range and year, and it is passed whole to the provider calls so
        /// they can read the same choices.
        /// </summary>
        DatiStatistici.Model.DatiStatistici datistatisticicorrente;
        public DatiStatistici.Model.DatiStatistici DatiStatisticiCorrente
        {
            get
            {
                return this.datistatisticicorrente;
            }
            set
            {
                this.datistatisticicorrente = value;
                base.OnPropertyChanged("DatiStatisticiCorrente");
            }
        }

        /// <summary>
        /// Starts from the year returned by MeseAnnoCorrente. It is copied into
        /// DatiStatisticiCorrente.AnnoCorrente only at print time, so a year edited on screen after
        /// construction is still the one used.
        /// </summary>
        int annocorrente;

        public int AnnoCorrente
        {
            get
            {
                return this.annocorrente;
            }
            set
            {
                this.annocorrente = value;
                base.OnPropertyChanged("AnnoCorrente");
            }
        }

        #region riga
        /// <summary>
        /// Progress text. A print sets it to "Inizio calcolo" before loading and empties it once
        /// the provider call for the chosen type has returned.
        /// </summary>
        string riga;

        public string Riga
        {
            get
            {
                return this.riga;
            }
            set
            {
                this.riga = value;
                base.OnPropertyChanged("Riga");
            }
        }

        #endregion

        /// <summary>
        /// Report types offered to the user. Each Codice must match a case in the switch of
        /// CaricaStampaDatiStatistici. A code without a case prints nothing: the switch falls
        /// through and only btnIsEnabled is toggled off and on.
        /// </summary>
        ObservableCollection<Tabelle> listatipi;

        public ObservableCollection<Tabelle> ListaTipi
        {
            get
            {
                return this.listatipi;
            }
            set
            {
                this.listatipi = value;
                base.OnPropertyChanged("ListaTipi");
            }
        }

        /// <summary>
        /// Print orders "A" and "P". The selection is stored in
        /// DatiStatisticiCorrente.OrdineStampa, which this class does not read itself.
        /// </summary>
        ObservableCollection<Tabelle> listaordinestampa;

        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get
            {
                return this.listaordinestampa;
            }
            set
            {
                this.listaordinestampa = value;
                base.OnPropertyChanged("ListaOrdineStampa");
            }
        }

        /// <summary>
        /// Backing field for btnIsEnabled. It is false only while CaricaStampaDatiStatistici is
        /// running and is set back to true when that method ends normally.
        /// </summary>
        private bool btnisenabled;

        public bool btnIsEnabled
        {
            get { return btnisenabled; }
            set { btnisenabled = value; base.OnPropertyChanged("btnIsEnabled"); }
        }

        /// <summary>
        /// Data source for every load in this class. It is given once by the constructor and never
        /// replaced.
        /// </summary>
        private DatiStatisticiProvider provider;
        #endregion
        #region Costruttori
        /// <summary>
        /// Order matters here. A company must be resolved before the lookup in ListaAziende, and
        /// the commands and lists are built only when that lookup succeeds.
        /// </summary>
        public DatiStatisticiVVM(DatiStatisticiProvider provider)
        {
            this.provider = provider;
            int mese, anno;
            // Returns the current month and year through the two out parameters. The month becomes
            // the default range and the year becomes AnnoCorrente.
            Libreria.InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            AnnoCorrente = anno;
            // The test for both null and 0 means IdAziendaCorrente is nullable, and either value
            // counts as "no company". If the search dialog is cancelled, the ID stays unset and
            // the lookup below finds nothing.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                RicercaAziende();
            // The company list is loaded after the possible search, so an ID chosen in the dialog
            // is already stored in InfoGlobali when the match is made.
            ListaAziende = this.provider.CaricaAziende();
            ListaCentriCosto = this.provider.CaricaCentriCosto();
            DatiStatisticiCorrente = new DatiStatistici.Model.DatiStatistici();
            DatiStatisticiCorrente.Azienda = new Aziende();
            // FirstOrDefault returns null when no loaded company has the current ID, for example
            // when the search was cancelled and the ID is still 0. The Aziende created on the line
            // above is replaced by this result.
            DatiStatisticiCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == Libreria.InfoGlobali.IdAziendaCorrente);
            // With no matching company the page is closed and the rest of setup is skipped. The
            // commands, ListaTipi and ListaOrdineStampa then remain null.
            if (DatiStatisticiCorrente.Azienda == null)
            {
                ChiudiPage();
            }
            else
            {
                // All three month fields start at the current month, so the default range is a
                // single month. For example, with mese = 3, DalMese and AlMese are both 3 and the
                // headers use the "del mese di" form.
                DatiStatisticiCorrente.MeseCorrente = mese;
                DatiStatisticiCorrente.DalMese = mese;
                DatiStatisticiCorrente.AlMese = mese;
                // The lambda ignores the command parameter. Printing always uses the current
                // DatiStatisticiCorrente and AnnoCorrente.
                StampaCommand = new DelegateCommand(o => StampaDatiStatistici(), o => true);

                ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);

                // Fixed list built in code. The first entry, "A", becomes the default print order.
                ListaOrdineStampa = new ObservableCollection<Tabelle>();
                ListaOrdineStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetica" });
                ListaOrdineStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Progressivo assunzione" });
                // First() is safe here because two entries were just added.
                DatiStatisticiCorrente.OrdineStampa = ListaOrdineStampa.First();
                // Seven fixed report codes. Each matches a switch case in
                // CaricaStampaDatiStatistici, where "D"/"T" and "A"/"M" share branches.
                ListaTipi = new ObservableCollection<Tabelle>();
                ListaTipi.Add(new Tabelle() { Codice = "D", Descrizione = "Dati Statistici" });
                ListaTipi.Add(new Tabelle() { Codice = "T", Descrizione = "Dati Statistici per tipo assunzione" });
                ListaTipi.Add(new Tabelle() { Codice = "V", Descrizione = "Ratei maturati" });
                ListaTipi.Add(new Tabelle() { Codice = "A", Descrizione = "Ratei residui" });
                ListaTipi.Add(new Tabelle() { Codice = "M", Descrizione = "Ratei residui al mese" });
                ListaTipi.Add(new Tabelle() { Codice = "G", Descrizione = "Ratei goduti" });
                ListaTipi.Add(new Tabelle() { Codice = "B", Descrizione = "Biennale (rapporto)" });
                // Defaults to "D", the plain statistics report.
                DatiStatisticiCorrente.Tipo = ListaTipi.First();
                // Enables the print control once setup is complete. It stays false when the page
                // is closed above, because the field defaults to false.
                btnIsEnabled = true;
            }
        }
        #endregion
        #region Metodi
        /// <summary>
        /// Opens the company search dialog and writes the result into the global InfoGlobali state,
        /// which the constructor then reads back. If the dialog returns null, nothing is changed.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda wpfric = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende a = wpfric.ShowDialog();
            if (a == null) return;

            // The ID is stored as a short, and the company name is stored next to it for later use
            // by other code.
            Libreria.InfoGlobali.IdAziendaCorrente = (short)a.Id;
            Libreria.InfoGlobali.AziendaCorrente = a.RagionprineVane;
        }

        /// <summary>
        /// Reloads activities for the selected company, so DatiStatisticiCorrente.Azienda must be
        /// non-null before it is called. When the result is null or empty, the previously selected
        /// Attivita is left as it was. Otherwise the first activity is selected.
        /// </summary>
        public void CaricaAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(DatiStatisticiCorrente.Azienda.Id);
            if(ListaAttivita!=null && ListaAttivita.Count > 0)
                DatiStatisticiCorrente.Attivita = ListaAttivita.First();
        }

        /// <summary>
        /// The report runs on bridator own thread so the screen stays responsive while the provider
        /// reports progress through Riga.
        /// </summary>
        private void StampaDatiStatistici()
        {
            // The worker only calls CaricaStampaDatiStatistici, so all the loading, tallying and
            // report display below happen off the calling thread.
            Thread t = new Thread(new ThreadStart(() =>
                                                        {
                                                            CaricaStampaDatiStatistici();
                                                        }));
            // Set before Start, because the apartment state cannot be changed once the thread is
            // running. Windows created on this thread need a single-threaded apartment.
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
        }

        /// <summary>
        /// Runs on the worker thread. It copies the year into the selection, then branches on
        /// Tipo.Codice. Each branch loads its rows through the provider, passing this so the
        /// provider can work with the view model, clears Riga, fills the "Intestazione" and
        /// "Intestazione1" parameters and opens one report. btnIsEnabled is cleared at entry and
        /// restored only after the chosen report call returns.
        /// </summary>
        private void CaricaStampaDatiStatistici()
        {
            // Cleared first, so the print control is off during the whole load and report display.
            btnIsEnabled = false;
            // The provider receives DatiStatisticiCorrente rather than AnnoCorrente, so the year
            // has to be copied into it before any load.
            DatiStatisticiCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            // listpar and par are shared by the non-biennial branches: each fills par for
            // "Intestazione", then creates parapp for "Intestazione1". The biennial branch builds
            // its own list instead.
            List<ParametriReport> listpar = new List<ParametriReport>();
                ParametriReport par = new ParametriReport();
            ParametriReport parapp;
            // The codes come from ListaTipi. A code with no case leaves the switch without loading
            // anything.
            switch (DatiStatisticiCorrente.Tipo.Codice)
            {
                case "D":
                case "T":
                    // Serves both "D" and "T". The type code inside DatiStatisticiCorrente travels
                    // with this call, and the code below only varies the title and the report
                    // file.
                    ObservableCollection<DatiStatisticiStampa> listastampa = provider.CaricaDatiStatistici(DatiStatisticiCorrente, this);
                    Riga = string.Empty;
                    par.Nome = "Intestazione";
                    par.Valore = "Dati statistici ";
                    if (DatiStatisticiCorrente.Tipo.Codice =="T")
                        par.Valore = "Dati statistici per tipo assunzione ";
                    // Single month versus range. With DalMese = AlMese = 3, the header ends "del
                    // mese di " + DescrizioneMese(3) + the year. With DalMese = 1 and AlMese = 6,
                    // it reads "dal mese di …(1) al mese di …(6)" followed by the year.
                    if (DatiStatisticiCorrente.DalMese == DatiStatisticiCorrente.AlMese)
                        par.Valore += "del mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " " + AnnoCorrente.ToString();
                    else
                        par.Valore += "dal mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " al mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.AlMese) + " " + AnnoCorrente.ToString();
                    // For these two types the cost centre goes into the first header line. The
                    // other branches add it to "Intestazione1" after the activity.
                    if (DatiStatisticiCorrente.CentroCosto != null)
                        par.Valore += "  Centro costo " + DatiStatisticiCorrente.CentroCosto.Descrizione;
                    listpar.Add(par);
                    parapp = new ParametriReport();
                    parapp.Nome = "Intestazione1";
                    parapp.Valore = "Azienda " + DatiStatisticiCorrente.Azienda.RagionprineVane;
                    if (DatiStatisticiCorrente.Attivita != null)
                        parapp.Valore += "  Attivita " + DatiStatisticiCorrente.Attivita.Descrizione;
                    listpar.Add(parapp);
                    // Same data and parameters, different layout. "T" uses the per-hiring-type
                    // report file and "D" uses the standard one.
                    if (DatiStatisticiCorrente.Tipo.Codice == "T")
                        new ElsatixRepo("DatiStatistici", listastampa, "DatiStatisticiPerTipoAssunzioneStampa.rdlc", listpar).ShowDialog();
                    else
                        new ElsatixRepo("DatiStatistici", listastampa, "DatiStatisticiStampa.rdlc", listpar).ShowDialog();
                    break;
                case "V":
                    // Accruals for the month range. The header builds the month text the same way
                    // as the D/T branch, but the cost centre goes into the second line.
                    ObservableCollection<ValorizzazioneRateiStampa> listvalorizzazione = provider.CaricaValorizzazione(DatiStatisticiCorrente, this);
                    Riga = string.Empty;
                    par.Nome = "Intestazione";
                    par.Valore = "Valorizzazione ratei ";
                    if (DatiStatisticiCorrente.DalMese == DatiStatisticiCorrente.AlMese)
                        par.Valore += "del mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " " + AnnoCorrente.ToString();
                    else
                        par.Valore += "dal mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " al mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.AlMese) + " " + AnnoCorrente.ToString();
                    listpar.Add(par);
                    parapp = new ParametriReport();
                    parapp.Nome = "Intestazione1";
                    parapp.Valore = "Azienda " + DatiStatisticiCorrente.Azienda.RagionprineVane;
                    if (DatiStatisticiCorrente.Attivita != null)
                        parapp.Valore += "  Attivita " + DatiStatisticiCorrente.Attivita.Descrizione;
                    // The company line grows with each optional part, for example "Azienda X
                    // Attivita Y  Centro costo Z", with two spaces before each label.
                    if (DatiStatisticiCorrente.CentroCosto != null)
                        parapp.Valore += "  Centro costo " + DatiStatisticiCorrente.CentroCosto.Descrizione;
                    listpar.Add(parapp);
                    new ElsatixRepo("DatiStatistici", listvalorizzazione, "ValorizzazioneRateiStampa.rdlc", listpar).ShowDialog();
                    break;
                case "A":
                case "M":
                    // "A" and "M" use the same provider call as "V" and differ here only in the
                    // header text and the report file.
                    ObservableCollection<ValorizzazioneRateiStampa> listvalorizzazioneanno = provider.CaricaValorizzazione(DatiStatisticiCorrente, this);
                    Riga = string.Empty;
                    par.Nome = "Intestazione";
                    // The title always names the year. For "M" it adds the end month, so AlMese =
                    // 9 gives "… anno <year> al mese di " + DescrizioneMese(9). For "A" the month
                    // range does not appear in the title.
                    par.Valore = "Valorizzazione ratei anno " + AnnoCorrente.ToString();
                    if (DatiStatisticiCorrente.Tipo.Codice == "M")
                        par.Valore += " al mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.AlMese);
                    listpar.Add(par);
                    parapp = new ParametriReport();
                    parapp.Nome = "Intestazione1";
                    parapp.Valore = "Azienda " + DatiStatisticiCorrente.Azienda.RagionprineVane;
                    if (DatiStatisticiCorrente.Attivita != null)
                        parapp.Valore += "  Attivita " + DatiStatisticiCorrente.Attivita.Descrizione;
                    if (DatiStatisticiCorrente.CentroCosto != null)
                        parapp.Valore += "  Centro costo " + DatiStatisticiCorrente.CentroCosto.Descrizione;
                    listpar.Add(parapp);
                    string nomerpt = "ValorizzazioneRateiAnnoStampa.rdlc";
                    // When the cost-centre/grade flag is set on the selection, the CCQ layout is
                    // printed instead of the plain yearly one.
                    if (DatiStatisticiCorrente.swCentroCostoQualifica)
                        nomerpt = "ValorizzazioneRateiAnnoCCQStampa.rdlc";
                    new ElsatixRepo("DatiStatistici", listvalorizzazioneanno, nomerpt, listpar).ShowDialog();
                    break;
                // Accruals used, loaded by a separate provider call with bridator own row type.
                case "G":
                    // The month header below follows the same single-month versus range rule as
                    // the D/T and V branches.
                    ObservableCollection<ValorizzazioneRateiGoduti> listagoduti = provider.CaricaGoduti(DatiStatisticiCorrente, this);
                    Riga = string.Empty;
                    par.Nome = "Intestazione";
                    par.Valore = "Valorizzazione ratei goduti ";
                    if (DatiStatisticiCorrente.DalMese == DatiStatisticiCorrente.AlMese)
                        par.Valore += "del mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " " + AnnoCorrente.ToString();
                    else
                        par.Valore += "dal mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.DalMese) + " al mese di " + InfoGlobali.DescrizioneMese(DatiStatisticiCorrente.AlMese) + " " + AnnoCorrente.ToString();
                    listpar.Add(par);
                    parapp = new ParametriReport();
                    parapp.Nome = "Intestazione1";
                    parapp.Valore = "Azienda " + DatiStatisticiCorrente.Azienda.RagionprineVane;
                    if (DatiStatisticiCorrente.Attivita != null)
                        parapp.Valore += "  Attivita " + DatiStatisticiCorrente.Attivita.Descrizione;
                    if (DatiStatisticiCorrente.CentroCosto != null)
                        parapp.Valore += "  Centro costo " + DatiStatisticiCorrente.CentroCosto.Descrizione;
                    listpar.Add(parapp);
                    string nomerpt2 = "ValorizzazioneRateiGoduti.rdlc";
                    new ElsatixRepo("DatiStatistici", listagoduti, nomerpt2, listpar).ShowDialog();
                    break;
                case "B":
                    // The biennial report takes no selection argument. It gets per-employee rows
                    // from the provider, and each row carries grade, sex, hiring and termination
                    // data used by all the in-memory tables below.
                    ObservableCollection<DatiBiennali> listbiennali = provider.CaricaDatiBiennali(this);
                    // Collects each finished table in a fixed order: 2.1, 2.2, 2.3, 2.4, 2.4.1,
                    // then the three provider-loaded tables. That order is the position each table
                    // has in the list given to the report.
                    ObservableCollection<object> listbiennaliall = new ObservableCollection<object>();
                    ObservableCollection<DatiBiennali21> listbiennali21 = new ObservableCollection<DatiBiennali21>();
                    // Rows are used by index: 0 is headcount at 31/12 of the previous year, 1 is
                    // hires, 2 is exits, 3 is headcount at 31/12 of the selected year. Row 0 is
                    // not counted directly but derived after the loop.
                    listbiennali21.Add(new DatiBiennali21() { Descrizione = "Occupati al 31/12/" + (DatiStatisticiCorrente.AnnoCorrente - 1).ToString() });
                    listbiennali21.Add(new DatiBiennali21() { Descrizione = "Entrate" });
                    listbiennali21.Add(new DatiBiennali21() { Descrizione = "Uscite" });
                    listbiennali21.Add(new DatiBiennali21() { Descrizione = "Occupati al 31/12/" + DatiStatisticiCorrente.AnnoCorrente.ToString() });
                    // calcolo tabella 2.1
                    foreach (DatiBiennali db in listbiennali)
                    {
                        // A hire in the year is counted in row 1. The same employee is also
                        // counted below in row 3 or row 2, depending on whether a termination code
                        // is present.
                        if(db.swAssuntoAnno)
                        {
                            if (db.Qualifica == "D")
                            {
                                listbiennali21[1].DirigentiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].DirigentiF += 1;
                                listbiennali21[1].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].TotaliF += 1;
                            }
                            if (db.Qualifica == "Q")
                            {
                                listbiennali21[1].QuadriMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].QuadriF += 1;
                                listbiennali21[1].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].TotaliF += 1;
                            }
                            if (db.Qualifica == "I")
                            {
                                listbiennali21[1].ImpiegatiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].ImpiegatiF += 1;
                                listbiennali21[1].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].TotaliF += 1;
                            }
                            if (db.Qualifica == "O" || db.Qualifica =="A")
                            {
                                listbiennali21[1].OperaiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].OperaiF += 1;
                                listbiennali21[1].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].TotaliF += 1;
                            }
                            // Disabled counts sit beside the grade columns and are not added to
                            // Totali, so a disabled worker appears both in a grade column and
                            // here.
                            if(db.swDisabile)
                            {
                                listbiennali21[1].DisabiliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[1].DisabiliF += 1;
                            }
                        }
                        // An empty LicenziamentoAnno means the employee was not terminated in the
                        // year and is counted in the year-end headcount (row 3). A non-empty code
                        // sends the employee to exits (row 2).
                        if (string.IsNullOrEmpty(db.LicenziamentoAnno))
                        {
                            if (db.Qualifica == "D")
                            {
                                listbiennali21[3].DirigentiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].DirigentiF += 1;
                                listbiennali21[3].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].TotaliF += 1;
                            }
                            if (db.Qualifica == "Q")
                            {
                                listbiennali21[3].QuadriMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].QuadriF += 1;
                                listbiennali21[3].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].TotaliF += 1;
                            }
                            if (db.Qualifica == "I")
                            {
                                listbiennali21[3].ImpiegatiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].ImpiegatiF += 1;
                                listbiennali21[3].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].TotaliF += 1;
                            }
                            if (db.Qualifica == "O" || db.Qualifica =="A")
                            {
                                listbiennali21[3].OperaiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].OperaiF += 1;
                                listbiennali21[3].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].TotaliF += 1;
                            }
                            if (db.swDisabile)
                            {
                                listbiennali21[3].DisabiliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[3].DisabiliF += 1;
                            }
                        }
                        else
                        {
                            if (db.Qualifica == "D")
                            {
                                listbiennali21[2].DirigentiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].DirigentiF += 1;
                                listbiennali21[2].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].TotaliF += 1;
                            }
                            if (db.Qualifica == "Q")
                            {
                                listbiennali21[2].QuadriMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].QuadriF += 1;
                                listbiennali21[2].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].TotaliF += 1;
                            }
                            if (db.Qualifica == "I")
                            {
                                listbiennali21[2].ImpiegatiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].ImpiegatiF += 1;
                                listbiennali21[2].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].TotaliF += 1;
                            }
                            if (db.Qualifica == "O" || db.Qualifica == "A")
                            {
                                listbiennali21[2].OperaiMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].OperaiF += 1;
                                listbiennali21[2].TotaliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].TotaliF += 1;
                            }
                            if (db.swDisabile)
                            {
                                listbiennali21[2].DisabiliMF += 1;
                                if (db.Sesso == "F")
                                    listbiennali21[2].DisabiliF += 1;
                            }
                        }
                    }
                    // The opening headcount is worked back from the other rows: end + exits −
                    // hires. For example, 10 managers at year end, 2 exits and 3 hires give 10 + 2
                    // − 3 = 9 at the start. Every column, F and disabled included, uses the same
                    // formula.
                    listbiennali21[0].DirigentiMF = listbiennali21[3].DirigentiMF + listbiennali21[2].DirigentiMF - listbiennali21[1].DirigentiMF;
                    listbiennali21[0].DirigentiF = listbiennali21[3].DirigentiF + listbiennali21[2].DirigentiF - listbiennali21[1].DirigentiF;
                    listbiennali21[0].QuadriMF = listbiennali21[3].QuadriMF + listbiennali21[2].QuadriMF - listbiennali21[1].QuadriMF;
                    listbiennali21[0].QuadriF = listbiennali21[3].QuadriF + listbiennali21[2].QuadriF - listbiennali21[1].QuadriF;
                    listbiennali21[0].ImpiegatiMF = listbiennali21[3].ImpiegatiMF + listbiennali21[2].ImpiegatiMF - listbiennali21[1].ImpiegatiMF;
                    listbiennali21[0].ImpiegatiF = listbiennali21[3].ImpiegatiF + listbiennali21[2].ImpiegatiF - listbiennali21[1].ImpiegatiF;
                    listbiennali21[0].OperaiMF = listbiennali21[3].OperaiMF + listbiennali21[2].OperaiMF - listbiennali21[1].OperaiMF;
                    listbiennali21[0].OperaiF = listbiennali21[3].OperaiF + listbiennali21[2].OperaiF - listbiennali21[1].OperaiF;
                    listbiennali21[0].TotaliMF = listbiennali21[3].TotaliMF + listbiennali21[2].TotaliMF - listbiennali21[1].TotaliMF;
                    listbiennali21[0].TotaliF = listbiennali21[3].TotaliF + listbiennali21[2].TotaliF - listbiennali21[1].TotaliF;
                    listbiennali21[0].DisabiliMF = listbiennali21[3].DisabiliMF + listbiennali21[2].DisabiliMF - listbiennali21[1].DisabiliMF;
                    listbiennali21[0].DisabiliF = listbiennali21[3].DisabiliF + listbiennali21[2].DisabiliF - listbiennali21[1].DisabiliF;

                    // Table 2.1 is complete and is added first.
                    listbiennaliall.Add(listbiennali21);

                    // calcolo tabella 2.2
                    ObservableCollection<DatiBiennali22> listbiennali22 = new ObservableCollection<DatiBiennali22>();
                    ObservableCollection<DatiBiennali24> listbiennali24;

                    foreach (DatiBiennali db in listbiennali)
                    {
                        // Groups employees by contract, level and grade. The first employee with a
                        // new combination creates the group and later ones add to it.
                        DatiBiennali22 db22 = listbiennali22.FirstOrDefault(x => x.CCNL == db.CCNL && x.Livello == db.Livello && x.Qualifica == db.Qualifica);
                        if (db22 == null)
                        {
                            // LeggiContratto is called once per new group, not once per employee,
                            // and its result is kept in Contratto for the report.
                            db22 = new DatiBiennali22() { CCNL = db.CCNL, Livello = db.Livello, Qualifica = db.Qualifica, Contratto = provider.LeggiContratto(db.CCNL) };
                            listbiennali22.Add(db22);
                        }
                        // Three independent counters per group: hires in the year, promotions, and
                        // still employed (no termination code). A single employee can add to all
                        // three.
                        if (db.swAssuntoAnno)
                        {
                            db22.AssunzioniMF += 1;
                            if (db.Sesso == "F")
                                db22.AssunzioniF += 1;
                        }
                        if (db.swPromozione)
                        {
                            db22.PromozioniMF += 1;
                            if (db.Sesso == "F")
                                db22.PromozioniF += 1;
                        }
                        if (string.IsNullOrEmpty(db.LicenziamentoAnno))
                        {
                            db22.OccupazioneMF += 1;
                            if (db.Sesso == "F")
                                db22.OccupazioneF += 1;
                        }
                        // A disabled employee is counted a second time in a separate group keyed
                        // by contract and level with Disabile = 1. That group has no grade, so
                        // disabled workers of different grades in the same contract and level
                        // share one row.
                        if (db.swDisabile)
                        {
                            // db22 is reused for the disabled group. The grade group above was
                            // already updated before it is replaced.
                            db22 = listbiennali22.FirstOrDefault(x => x.CCNL == db.CCNL && x.Livello == db.Livello && x.Disabile == 1);
                            if (db22 == null)
                            {
                                db22 = new DatiBiennali22() { CCNL = db.CCNL, Livello = db.Livello, Disabile = 1, Contratto = provider.LeggiContratto(db.CCNL) };
                                listbiennali22.Add(db22);
                            }
                            if (db.swAssuntoAnno)
                            {
                                db22.AssunzioniMF += 1;
                                if (db.Sesso == "F")
                                    db22.AssunzioniF += 1;
                            }
                            if (db.swPromozione)
                            {
                                db22.PromozioniMF += 1;
                                if (db.Sesso == "F")
                                    db22.PromozioniF += 1;
                            }
                            if (string.IsNullOrEmpty(db.LicenziamentoAnno))
                            {
                                db22.OccupazioneMF += 1;
                                if (db.Sesso == "F")
                                    db22.OccupazioneF += 1;
                            }
                        }
                    }
                 
                    // Table 2.2 is added second, after 2.1.
                    listbiennaliall.Add(listbiennali22);

                    // calcolo tabella 2.3
                    ObservableCollection<DatiBiennali23> listbiennali23 = new ObservableCollection<DatiBiennali23>();
                    // Rows are addressed by index: 0–3 open-ended, 4–7 fixed-term, 8
                    // apprenticeship, 9 other, 10–13 totals, 14 hours worked, 15 overtime. The "di
                    // cui" rows are subsets of the row above them, so each increment hits a
                    // category row and total row 10, plus row 1/5 and 11 when part-time.
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Tempo indeterminato" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui part-time" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui intermittenti" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui in lavoro agile" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Tempo determinato" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui part-time" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui intermittenti" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui in lavoro agile" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Apprendistato" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Altro" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Totale dipendenti" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui part-time" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui intermittenti" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui in lavoro agile" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "Ore lavorate" });
                    listbiennali23.Add(new DatiBiennali23() { Descrizione = "   di cui straordinario" });

                    foreach (DatiBiennali db in listbiennali)
                    {
                        // Only employees with no termination code in the year are counted in this
                        // table, including their hours.
                        if (string.IsNullOrEmpty(db.LicenziamentoAnno))
                        {
                            string ta = db.TipoAssunzione;
                            // Grade "A" is treated as apprenticeship whatever bridator hiring type, so
                            // it never reaches the "I" or "D" branches.
                            if (db.Qualifica == "A")
                                ta = "A";
                            // Branches on the hiring type after the apprentice remap. The grade
                            // then picks the column inside each branch.
                            switch (ta)
                            {
                                // Open-ended contracts go to row 0 and total row 10, and also to
                                // rows 1 and 11 when part-time. For example, a female part-time
                                // clerk adds 1 to ImpiegatiMF, ImpiegatiF, TotaliMF and TotaliF in
                                // each of rows 0, 10, 1 and 11.
                                case "I":
                                    // indeterminato
                                    if (db.Qualifica == "D")
                                    {
                                        listbiennali23[0].DirigentiMF += 1;
                                        listbiennali23[10].DirigentiMF += 1;
                                        listbiennali23[0].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[0].DirigentiF += 1;
                                            listbiennali23[10].DirigentiF += 1;
                                            listbiennali23[0].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[1].DirigentiMF += 1;
                                            listbiennali23[11].DirigentiMF += 1;
                                            listbiennali23[1].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[1].DirigentiF += 1;
                                                listbiennali23[11].DirigentiF += 1;
                                                listbiennali23[1].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.Qualifica == "Q")
                                    {
                                        listbiennali23[0].QuadriMF += 1;
                                        listbiennali23[10].QuadriMF += 1;
                                        listbiennali23[0].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[0].QuadriF += 1;
                                            listbiennali23[10].QuadriF += 1;
                                            listbiennali23[0].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[1].QuadriMF += 1;
                                            listbiennali23[11].QuadriMF += 1;
                                            listbiennali23[1].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[1].QuadriF += 1;
                                                listbiennali23[11].QuadriF += 1;
                                                listbiennali23[1].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.Qualifica == "I")
                                    {
                                        listbiennali23[0].ImpiegatiMF += 1;
                                        listbiennali23[10].ImpiegatiMF += 1;
                                        listbiennali23[0].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[0].ImpiegatiF += 1;
                                            listbiennali23[10].ImpiegatiF += 1;
                                            listbiennali23[0].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[1].ImpiegatiMF += 1;
                                            listbiennali23[11].ImpiegatiMF += 1;
                                            listbiennali23[1].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[1].ImpiegatiF += 1;
                                                listbiennali23[11].ImpiegatiF += 1;
                                                listbiennali23[1].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    // Only "O" is tested here, not "A", because grade "A" was
                                    // already turned into hiring type "A" and never reaches this
                                    // branch.
                                    if (db.Qualifica == "O")
                                    {
                                        listbiennali23[0].OperaiMF += 1;
                                        listbiennali23[10].OperaiMF += 1;
                                        listbiennali23[0].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[0].OperaiF += 1;
                                            listbiennali23[10].OperaiF += 1;
                                            listbiennali23[0].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[1].OperaiMF += 1;
                                            listbiennali23[11].OperaiMF += 1;
                                            listbiennali23[1].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[1].OperaiF += 1;
                                                listbiennali23[11].OperaiF += 1;
                                                listbiennali23[1].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    // Disabled counts follow the same rows as the grade counts,
                                    // including the part-time rows, but never touch Totali.
                                    if (db.swDisabile)
                                    {
                                        listbiennali23[0].DisabiliMF += 1;
                                        listbiennali23[10].DisabiliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[0].DisabiliF += 1;
                                            listbiennali23[10].DisabiliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[1].DisabiliMF += 1;
                                            listbiennali23[11].DisabiliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[1].DisabiliF += 1;
                                                listbiennali23[11].DisabiliF += 1;
                                            }
                                        }
                                    }
                                    break;
                                // Mirrors the open-ended branch with rows 4 and 5 in place of 0
                                // and 1. Totals rows 10 and 11 are shared, so row 10 sums all
                                // contract types.
                                case "D":
                                    // determinato
                                    if (db.Qualifica == "D")
                                    {
                                        listbiennali23[4].DirigentiMF += 1;
                                        listbiennali23[10].DirigentiMF += 1;
                                        listbiennali23[4].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[4].DirigentiF += 1;
                                            listbiennali23[10].DirigentiF += 1;
                                            listbiennali23[4].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[5].DirigentiMF += 1;
                                            listbiennali23[11].DirigentiMF += 1;
                                            listbiennali23[5].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[5].DirigentiF += 1;
                                                listbiennali23[11].DirigentiF += 1;
                                                listbiennali23[5].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.Qualifica == "Q")
                                    {
                                        listbiennali23[4].QuadriMF += 1;
                                        listbiennali23[10].QuadriMF += 1;
                                        listbiennali23[4].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[4].QuadriF += 1;
                                            listbiennali23[10].QuadriF += 1;
                                            listbiennali23[4].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[5].QuadriMF += 1;
                                            listbiennali23[11].QuadriMF += 1;
                                            listbiennali23[5].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[5].QuadriF += 1;
                                                listbiennali23[11].QuadriF += 1;
                                                listbiennali23[5].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.Qualifica == "I")
                                    {
                                        listbiennali23[4].ImpiegatiMF += 1;
                                        listbiennali23[10].ImpiegatiMF += 1;
                                        listbiennali23[4].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[4].ImpiegatiF += 1;
                                            listbiennali23[10].ImpiegatiF += 1;
                                            listbiennali23[4].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[5].ImpiegatiMF += 1;
                                            listbiennali23[11].ImpiegatiMF += 1;
                                            listbiennali23[5].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[5].ImpiegatiF += 1;
                                                listbiennali23[11].ImpiegatiF += 1;
                                                listbiennali23[5].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.Qualifica == "O")
                                    {
                                        listbiennali23[4].OperaiMF += 1;
                                        listbiennali23[10].OperaiMF += 1;
                                        listbiennali23[4].TotaliMF += 1;
                                        listbiennali23[10].TotaliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[4].OperaiF += 1;
                                            listbiennali23[10].OperaiF += 1;
                                            listbiennali23[4].TotaliF += 1;
                                            listbiennali23[10].TotaliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[5].OperaiMF += 1;
                                            listbiennali23[11].OperaiMF += 1;
                                            listbiennali23[5].TotaliMF += 1;
                                            listbiennali23[11].TotaliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[5].OperaiF += 1;
                                                listbiennali23[11].OperaiF += 1;
                                                listbiennali23[5].TotaliF += 1;
                                                listbiennali23[11].TotaliF += 1;
                                            }
                                        }
                                    }
                                    if (db.swDisabile)
                                    {
                                        listbiennali23[4].DisabiliMF += 1;
                                        listbiennali23[10].DisabiliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[4].DisabiliF += 1;
                                            listbiennali23[10].DisabiliF += 1;
                                        }
                                        if (db.swPT)
                                        {
                                            listbiennali23[5].DisabiliMF += 1;
                                            listbiennali23[11].DisabiliMF += 1;
                                            if (db.Sesso == "F")
                                            {
                                                listbiennali23[5].DisabiliF += 1;
                                                listbiennali23[11].DisabiliF += 1;
                                            }
                                        }
                                    }
                                    break;
                                // Apprentices are all counted in the Operai column of row 8 and of
                                // total row 10. There is no part-time split here, so part-time
                                // apprentices do not reach rows 11 or 5.
                                case "A":
                                    // apprendistato
                                    listbiennali23[8].OperaiMF += 1;
                                    listbiennali23[10].OperaiMF += 1;
                                    listbiennali23[8].TotaliMF += 1;
                                    listbiennali23[10].TotaliMF += 1;
                                    if (db.Sesso == "F")
                                    {
                                        listbiennali23[8].OperaiF += 1;
                                        listbiennali23[10].OperaiF += 1;
                                        listbiennali23[8].TotaliF += 1;
                                        listbiennali23[10].TotaliF += 1;
                                    }
                                    if (db.swDisabile)
                                    {
                                        listbiennali23[8].DisabiliMF += 1;
                                        listbiennali23[10].DisabiliMF += 1;
                                        if (db.Sesso == "F")
                                        {
                                            listbiennali23[8].DisabiliF += 1;
                                            listbiennali23[10].DisabiliF += 1;
                                        }
                                    }
                                    break;
                                // Any other hiring type is not counted in a contract row, but bridator
                                // hours are still added below.
                                default:
                                    break;
                            }
                            // ore lavorate e straordinario
                            if (db.Qualifica == "D")
                            {
                                // Row 14 adds ordinary and overtime hours together, and row 15
                                // holds overtime alone. For example, 160 ordinary and 10 overtime
                                // hours add 170 to row 14 and 10 to row 15. These rows have no
                                // Totali, and grade "A" hours go to the Operai column.
                                listbiennali23[14].DirigentiMF += (db.OreLavorate + db.OreStraordinarie);
                                listbiennali23[15].DirigentiMF += db.OreStraordinarie;
                                if (db.Sesso == "F")
                                {
                                    listbiennali23[14].DirigentiF += (db.OreLavorate + db.OreStraordinarie);
                                    listbiennali23[15].DirigentiF += db.OreStraordinarie;
                                }
                            }
                            if (db.Qualifica == "Q")
                            {
                                listbiennali23[14].QuadriMF += (db.OreLavorate + db.OreStraordinarie);
                                listbiennali23[15].QuadriMF += db.OreStraordinarie;
                                if (db.Sesso == "F")
                                {
                                    listbiennali23[14].QuadriF += (db.OreLavorate + db.OreStraordinarie);
                                    listbiennali23[15].QuadriF += db.OreStraordinarie;
                                }
                            }
                            if (db.Qualifica == "I")
                            {
                                listbiennali23[14].ImpiegatiMF += (db.OreLavorate + db.OreStraordinarie);
                                listbiennali23[15].ImpiegatiMF += db.OreStraordinarie;
                                if (db.Sesso == "F")
                                {
                                    listbiennali23[14].ImpiegatiF += (db.OreLavorate + db.OreStraordinarie);
                                    listbiennali23[15].ImpiegatiF += db.OreStraordinarie;
                                }
                            }
                            if (db.Qualifica == "O" || db.Qualifica =="A")
                            {
                                listbiennali23[14].OperaiMF += (db.OreLavorate + db.OreStraordinarie);
                                listbiennali23[15].OperaiMF += db.OreStraordinarie;
                                if (db.Sesso == "F")
                                {
                                    listbiennali23[14].OperaiF += (db.OreLavorate + db.OreStraordinarie);
                                    listbiennali23[15].OperaiF += db.OreStraordinarie;
                                }
                            }
                            // A disabled employee's hours are counted again in the Disabili
                            // columns, on top of the grade column.
                            if (db.swDisabile)
                            {
                                listbiennali23[14].DisabiliMF += (db.OreLavorate + db.OreStraordinarie);
                                listbiennali23[15].DisabiliMF += db.OreStraordinarie;
                                if (db.Sesso == "F")
                                {
                                    listbiennali23[14].DisabiliF += (db.OreLavorate + db.OreStraordinarie);
                                    listbiennali23[15].DisabiliF += db.OreStraordinarie;

                                }
                            }
                        }
                    }
                    // Table 2.3 is added third.
                    listbiennaliall.Add(listbiennali23);


                    // calcolo tabella 2.4 cessazioni
                    ObservableCollection<Tabelle> listabiennalicod24 = GestoreTabelle.GetTabelle("TIPOLICUNIEMENS");
                    
                    // Terminations are grouped by their code, and one row is created the first
                    // time each code appears. The description comes from the "TIPOLICUNIEMENS"
                    // table loaded just above.
                    listbiennali24 = new ObservableCollection<DatiBiennali24>();
                    foreach (DatiBiennali db in listbiennali)
                    {
                        if (!string.IsNullOrEmpty(db.LicenziamentoAnno))
                        {
                            // The lookup matches on the raw code, so rows appear in the order
                            // their codes are first met in the provider data, not in table order.
                            DatiBiennali24 db24 = listbiennali24.FirstOrDefault(x => x.Codice == db.LicenziamentoAnno);
                            if (db24 == null)
                            {
                                // First throws InvalidOperationException when the code is missing
                                // from the "TIPOLICUNIEMENS" table. An unknown termination code
                                // therefore stops the biennial print at this point.
                                db24 = new DatiBiennali24() { Codice = db.LicenziamentoAnno, Descrizione = listabiennalicod24.First(x => x.Codice == db.LicenziamentoAnno).Descrizione };
                                listbiennali24.Add(db24);
                            }
                            if (db.Qualifica == "D")
                            {
                                db24.DirigentiMF += 1;
                                if (db.Sesso == "F")
                                    db24.DirigentiF += 1;
                                db24.TotaliMF += 1;
                                if (db.Sesso == "F")
                                    db24.TotaliF += 1;
                            }
                            if (db.Qualifica == "Q")
                            {
                                db24.QuadriMF += 1;
                                if (db.Sesso == "F")
                                    db24.QuadriF += 1;
                                db24.TotaliMF += 1;
                                if (db.Sesso == "F")
                                    db24.TotaliF += 1;
                            }
                            if (db.Qualifica == "I")
                            {
                                db24.ImpiegatiMF += 1;
                                if (db.Sesso == "F")
                                    db24.ImpiegatiF += 1;
                                db24.TotaliMF += 1;
                                if (db.Sesso == "F")
                                    db24.TotaliF += 1;
                            }
                            if (db.Qualifica == "O" || db.Qualifica =="A")
                            {
                                db24.OperaiMF += 1;
                                if (db.Sesso == "F")
                                    db24.OperaiF += 1;
                                db24.TotaliMF += 1;
                                if (db.Sesso == "F")
                                    db24.TotaliF += 1;
                            }
                            if (db.swDisabile)
                            {
                                db24.DisabiliMF += 1;
                                if (db.Sesso == "F")
                                    db24.DisabiliF += 1;
                            }
                        }
                    }
                    // Table 2.4 is added fourth.
                    listbiennaliall.Add(listbiennali24);


                    // calcolo tabella 2.4.1
                    ObservableCollection<DatiBiennali241> listabiennali241 = new ObservableCollection<DatiBiennali241>();
                    // Three fixed rows addressed by index. Row 0 is fixed-term to open-ended, row
                    // 1 part-time to full-time, row 2 full-time to part-time.
                    listabiennali241.Add(new DatiBiennali241() { Descrizione = "Da tempo determinato a tempo indeterminato" });
                    listabiennali241.Add(new DatiBiennali241() { Descrizione = "Da PT a tempo pieno" });
                    listabiennali241.Add(new DatiBiennali241() { Descrizione = "Da tempo pieno a PT" });
                    foreach (DatiBiennali db in listbiennali)
                    {
                        if (!string.IsNullOrEmpty(db.Trasformazione))
                        {
                            // Starts at row 0, so any non-empty Trasformazione other than "PT-TP"
                            // or "TP-PT" is counted as a fixed-term to open-ended change.
                            int indTrasformazione = 0;
                            if (db.Trasformazione == "PT-TP")
                                indTrasformazione = 1;
                            if (db.Trasformazione == "TP-PT")
                                indTrasformazione = 2;

                            // Each grade adds to its column and to Totali, with the female columns
                            // inside the sex check. Unlike the other tables, this one does not
                            // depend on the termination code.
                            if (db.Qualifica == "D")
                            {
                                listabiennali241[indTrasformazione].DirigentiMF += 1;
                                listabiennali241[indTrasformazione].TotaliMF += 1;
                                if (db.Sesso == "F")
                                {
                                    listabiennali241[indTrasformazione].DirigentiF += 1;
                                    listabiennali241[indTrasformazione].TotaliF += 1;
                                }
                            }
                            if (db.Qualifica == "Q")
                            {
                                listabiennali241[indTrasformazione].QuadriMF += 1;
                                listabiennali241[indTrasformazione].TotaliMF += 1;
                                if (db.Sesso == "F")
                                {
                                    listabiennali241[indTrasformazione].QuadriF += 1;
                                    listabiennali241[indTrasformazione].TotaliF += 1;
                                }
                            }
                            if (db.Qualifica == "I")
                            {
                                listabiennali241[indTrasformazione].ImpiegatiMF += 1;
                                listabiennali241[indTrasformazione].TotaliMF += 1;
                                if (db.Sesso == "F")
                                {
                                    listabiennali241[indTrasformazione].ImpiegatiF += 1;
                                    listabiennali241[indTrasformazione].TotaliF += 1;
                                }
                            }
                            if (db.Qualifica == "O" || db.Qualifica =="A")
                            {
                                listabiennali241[indTrasformazione].OperaiMF += 1;
                                listabiennali241[indTrasformazione].TotaliMF += 1;
                                if (db.Sesso == "F")
                                {
                                    listabiennali241[indTrasformazione].OperaiF += 1;
                                    listabiennali241[indTrasformazione].TotaliF += 1;
                                }
                            }
                            if (db.swDisabile)
                            {
                                listabiennali241[indTrasformazione].DisabiliMF += 1;
                                if (db.Sesso == "F")
                                    listabiennali241[indTrasformazione].DisabiliF += 1;
                            }
                        }
                    }
                    // Table 2.4.1 is added fifth.
                    listbiennaliall.Add(listabiennali241);

                    // calcolo retribuzione iniziale
                    ObservableCollection<DatiBiennali27> listbiennali27 = provider.CaricaDatiBiennaliRetribuzioneIniziale(this);
                    // The initial-pay table comes straight from the provider and is added sixth,
                    // with no further processing here.
                    listbiennaliall.Add(listbiennali27);

                    // calcolo retribuzione
                    ObservableCollection<DatiBiennali28> listbiennali28 = provider.CaricaDatiBiennaliRetribuzione(this);
                    // Pay data from the provider, added seventh.
                    listbiennaliall.Add(listbiennali28);

                    // dati per accessorie
                    ObservableCollection<DatiBiennali281> listbiennali281 = provider.CaricaDatiBiennaliAccessorie(this);
                    // Additional-pay data from the provider, added last. This completes the eight
                    // collections.
                    listbiennaliall.Add(listbiennali281);

                    // A separate list from listpar, which stays empty in this branch.
                    List<ParametriReport> listparbiennali = new List<ParametriReport>();
                    // The two-year report uses bridator own parameter list. The cost centre and
                    // activity are not shown in bridator header, only the year and company.
                    ParametriReport parbiennali = new ParametriReport();
                    parbiennali.Nome = "Intestazione";
                    // The title uses DatiStatisticiCorrente.AnnoCorrente, which was copied from
                    // AnnoCorrente at the top of the method.
                    parbiennali.Valore = "Rapporto biennale anno " + DatiStatisticiCorrente.AnnoCorrente.ToString();
                    listparbiennali.Add(parbiennali);
                    parbiennali = new ParametriReport();
                    parbiennali.Nome = "Intestazione1";
                    parbiennali.Valore = "Azienda " + DatiStatisticiCorrente.Azienda.RagionprineVane;
                    listparbiennali.Add(parbiennali);

                    // Unlike the other branches, this call passes a list of collections and an
                    // extra true argument.
                    new ElsatixRepo("DatiStatistici", listbiennaliall, "RapportoBiennale.rdlc", listparbiennali, true).ShowDialog();
                    break;
            }
            // Re-enables the print control once the chosen branch's report call has returned, or
            // right away when the type code matched no case.
            btnIsEnabled = true;
        }



        /// <summary>
        /// Closes the page by bridator registered name "DatiStatistici". It is also called from the
        /// constructor when no company is available.
        /// </summary>
        public void ChiudiPage()
        {
            // Uses the same page name as the data source name given to every ElsatixRepo in this
            // class.
            Libreria.InfoGlobali.ChiudiPagina("DatiStatistici");
        }
        #endregion
    }
}
