/*
 * View model behind the payroll item statistics page. The constructor reads the current month,
 * year and company, fills the fixed choice lists and sets defaults, and closes the page when no
 * company matches. The Carica methods then fill lists from the provider, each using the selection
 * held in StatisticaVociCedolinoCorrente. The same view model drives a layout editor: a Tabulato
 * is read from a stored Formule record, detail rows are added or removed with consecutive Ordine
 * numbers, and the layout is saved or deleted through the provider. StampaTabulato then picks a
 * report by the TipoStampa code, while the single-voce print runs on its own thread.
 */
using Controlli.Command;
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Main;
using StatisticaVociCedolino.DataAccess;
using StatisticaVociCedolino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Xml.Serialization;

namespace StatisticaVociCedolino.VVModel
{
    public class StatisticaVociCedolinoVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Both commands can always execute. StampaCommand runs the single-voce statistic and
        /// ChiudiCommand leaves the page through the ListaUC stack.
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }


        /// <summary>
        /// Data access object received in the constructor and used by every load, save and delete
        /// in this class.
        /// </summary>
        StatisticaVociCedolinoProvider provider;

        /// <summary>
        /// Page stack handed to InfoPage for navigation. It is not assigned in this class, so it
        /// must be set before EsciPage, StampaDiretta, NuovoTabulato or ModificaTabulato are
        /// called.
        /// </summary>
        public Stack<UserControl> ListaUC;

        ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }

        }
        ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }

        }
        ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get
            {
                return listadipendenti;
            }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }

        }
        /// <summary>
        /// Holds every user choice: company, activity, voce type, value type, voce, month range,
        /// year and print order. It is passed whole to the provider for both the voce list and the
        /// print data.
        /// </summary>
        StatisticaVociCedolino.Model.StatisticaVociCedolino statisticavocicedolinocorrente;
        public StatisticaVociCedolino.Model.StatisticaVociCedolino StatisticaVociCedolinoCorrente
        {
            get
            {
                return statisticavocicedolinocorrente;
            }
            set
            {
                statisticavocicedolinocorrente = value;
                OnPropertyChanged("StatisticaVociCedolinoCorrente");
            }

        }
        /// <summary>
        /// Fixed list of voce categories. Normale has a null Codice, and CaricaVociTabulato passes
        /// that null on to the provider as the category code.
        /// </summary>
        ObservableCollection<Tabelle> ltipovoci;
        public ObservableCollection<Tabelle> LTipoVoci
        {
            get
            {
                return ltipovoci;
            }
            set
            {
                ltipovoci = value;
                OnPropertyChanged("LTipoVoci");
            }

        }
        ObservableCollection<Vocipaga> listavoci;
        public ObservableCollection<Vocipaga> ListaVoci
        {
            get
            {
                return listavoci;
            }
            set
            {
                listavoci = value;
                OnPropertyChanged("ListaVoci");
            }

        }
        /// <summary>
        /// Month and year taken from InfoGlobali in the constructor. They set the period for
        /// CaricaDipendenti and the heading of the single-voce print.
        /// </summary>
        int mesecorrente;
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }

        }
        int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }

        }
        /// <summary>
        /// Fixed list of which figure of a voce fills a layout column. PassaVoce stores the chosen
        /// Codice and falls back to P when nothing is selected.
        /// </summary>
        ObservableCollection<Tabelle> ltipovalori;
        public ObservableCollection<Tabelle> LTipoValori
        {
            get
            {
                return ltipovalori;
            }
            set
            {
                ltipovalori = value;
                OnPropertyChanged("LTipoValori");
            }

        }
        /// <summary>
        /// Progress text for the view. It is set to "Inizio calcolo" before the print data loads
        /// and cleared afterwards. The provider also receives this view model during that load.
        /// </summary>
        string riga;
        public string Riga
        {
            get
            {
                return riga;
            }
            set
            {
                riga = value;
                OnPropertyChanged("Riga");
            }

        }

        ObservableCollection<Tabelle> listaordinestampa;
        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get
            {
                return listaordinestampa;
            }
            set
            {
                listaordinestampa = value;
                OnPropertyChanged("ListaOrdineStampa");
            }
        }

        /// <summary>
        /// False while the single-voce print is loading and its report is open, then set back to
        /// true after the report window closes.
        /// </summary>
        bool btnisenabled;
        public bool btnIsEnabled
        {
            get
            {
                return btnisenabled;
            }
            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }

        }


        /// <summary>
        /// Selected report type, CDR, SVM or SVT. It filters the saved layouts in CaricaTabulati,
        /// gives a new layout its Tipo, and picks the branch in StampaTabulato.
        /// </summary>
        Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get
            {
                return tipostampa;
            }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }

        }

        ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get
            {
                return listatipistampa;
            }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }

        /// <summary>
        /// Saved layouts for the current TipoStampa, as loaded by CaricaTabulati.
        /// </summary>
        ObservableCollection<Formule> listaformule;
        public ObservableCollection<Formule> ListaFormule
        {
            get
            {
                return listaformule;
            }
            set
            {
                listaformule = value;
                OnPropertyChanged("ListaFormule");
            }

        }
        /// <summary>
        /// Stored record of the layout being edited. Its Id is what SalvaTabulato passes to the
        /// provider, and a new layout starts with the default Id of a fresh Formule.
        /// </summary>
        Formule documentocorrente;
        public Formule DocumentoCorrente
        {
            get
            {
                return documentocorrente;
            }
            set
            {
                documentocorrente = value;
                OnPropertyChanged("DocumentoCorrente");
            }

        }

        /// <summary>
        /// Name the layout had when it was opened for editing, or null for a new layout.
        /// </summary>
        public string NomeTabulatoPrecedente { get; set; }


        /// <summary>
        /// Layout being edited. Its TabulatoDettaglio rows are the report columns, numbered by
        /// Ordine from 1.
        /// </summary>
        Tabulato tabulatocorrente;
        public Tabulato TabulatoCorrente
        {
            get
            {
                return tabulatocorrente;
            }
            set
            {
                tabulatocorrente = value;
                OnPropertyChanged("TabulatoCorrente");
            }

        }
        /// <summary>
        /// Bookmarks whose NomeTabella starts with "cedolini", sorted by Codice. Layout rows of
        /// type S point to them by Id.
        /// </summary>
        ObservableCollection<Segnalibri> listasegnalibri;
        public ObservableCollection<Segnalibri> ListaSegnalibri
        {
            get
            {
                return listasegnalibri;
            }
            set
            {
                listasegnalibri = value;
                OnPropertyChanged("ListaSegnalibri");
            }
        }

        ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacentricosti;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaCentriCosto
        {
            get
            {
                return listacentricosti;
            }
            set
            {
                listacentricosti = value;
                OnPropertyChanged("ListaCentriCosto");
            }
        }

        /// <summary>
        /// When true, the CDR report uses the per-dipendente layout file instead of the summary
        /// one.
        /// </summary>
        bool swstampacdrxdip;
        public bool swStampaCDRxDip
        {
            get
            {
                return swstampacdrxdip;
            }
            set
            {
                swstampacdrxdip = value;
                OnPropertyChanged("swStampaCDRxDip");
            }

        }


        /// <summary>
        /// Setup order matters. The company must be resolved first, because the fixed lists and
        /// defaults are only built once a matching company exists.
        /// </summary>
        public StatisticaVociCedolinoVVM(StatisticaVociCedolinoProvider provider)
        {
            this.provider = provider;
            int m, a;
            InfoGlobali.MeseAnnoCorrente(out m, out a, true);
            MeseCorrente = m;
            AnnoCorrente = a;
            // With no current company set, the user is asked to pick one. The choice is written
            // into InfoGlobali, where the lookup below finds it.
            if(InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) RicercaAziende();

            ListaAziende = this.provider.CaricaAziende();
            StatisticaVociCedolinoCorrente = new StatisticaVociCedolino.Model.StatisticaVociCedolino();
            StatisticaVociCedolinoCorrente.Azienda = new Aziende();
            // No match in the loaded list, for example after the search dialog returned nothing,
            // closes the page and skips the rest of the setup.
            StatisticaVociCedolinoCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == InfoGlobali.IdAziendaCorrente.Value);
            if (StatisticaVociCedolinoCorrente.Azienda == null)
            {
                ChiudiPage();
                return;
            }
            LTipoVoci = new ObservableCollection<Tabelle>();
            LTipoVoci.Add(new Tabelle() { Id = 1, Codice = null, Descrizione = "Normale" });
            LTipoVoci.Add(new Tabelle() { Id = 2, Codice = "T", Descrizione = "TFR" });
            LTipoVoci.Add(new Tabelle() { Id = 3, Codice = "M", Descrizione = "Malattia" });
            LTipoVoci.Add(new Tabelle() { Id = 4, Codice = "S", Descrizione = "Speciali" });
            LTipoVoci.Add(new Tabelle() { Id = 5, Codice = "A", Descrizione = "Assistenza fiscale" });
            LTipoVoci.Add(new Tabelle() { Id = 6, Codice = "I", Descrizione = "Conguagli Inps" });
            // Each fixed list defaults to its first entry, so TipoVoce starts as Normale and
            // TipoValore as Prodotto.
            StatisticaVociCedolinoCorrente.TipoVoce = LTipoVoci.FirstOrDefault();
            LTipoValori = new ObservableCollection<Tabelle>();
            LTipoValori.Add(new Tabelle() { Id = 1, Codice = "P", Descrizione = "Prodotto" });
            LTipoValori.Add(new Tabelle() { Id = 2, Codice = "D", Descrizione = "Dato base" });
            LTipoValori.Add(new Tabelle() { Id = 3, Codice = "M", Descrizione = "Moltiplicatore" });
            StatisticaVociCedolinoCorrente.TipoValore = LTipoValori.FirstOrDefault();
            // The default range is the whole year, months 1 to 12, of the current year.
            StatisticaVociCedolinoCorrente.DalMese = 1;
            StatisticaVociCedolinoCorrente.AlMese = 12;
            StatisticaVociCedolinoCorrente.AnnoCorrente = AnnoCorrente;
            StampaCommand = new DelegateCommand(o => StampaStatisticaVociCedolino(), o => true);
            ChiudiCommand = new DelegateCommand(o => EsciPage(), o => true);
            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetica" });
            ListaOrdineStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Progressivo assunzione" });
            StatisticaVociCedolinoCorrente.OrdineStampa = ListaOrdineStampa.First();
            btnIsEnabled = true;

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Codice = "CDR", Descrizione = "Cedolone riepilogativo" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "SVM", Descrizione = "Statistica voci cedolino per mese" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "SVT", Descrizione = "Statistica voci cedolino per totali periodo" });
            TipoStampa = ListaTipiStampa.First();

            // All bookmarks are loaded, then only those whose table name starts with "cedolini",
            // compared in lower case, are kept and sorted by Codice.
            ListaSegnalibri = Libreria.GestioneDB.CaricaDatiFiles<Segnalibri, segnalibri>();
            ListaSegnalibri = new ObservableCollection<Segnalibri>(ListaSegnalibri.Where(x => x.NomeTabella.ToLower().StartsWith("cedolini")).OrderBy(o => o.Codice));
            ListaCentriCosto = this.provider.CaricaCentriCosto();
        }


        /// <summary>
        /// Shows the company search dialog. A null result leaves InfoGlobali unchanged. Otherwise
        /// the Id, cast to short, and the company name become the current company.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ra = new WPFRicercaAzienda();
            var r = ra.ShowDialog();
            if (r == null) return;
            InfoGlobali.IdAziendaCorrente = (short)r.Id;
            InfoGlobali.AziendaCorrente = r.RagionprineVane;
        }

        /// <summary>
        /// Needs Azienda to be set. It loads that company's activities and selects the first one,
        /// leaving Attivita as it was when the list is null or empty.
        /// </summary>
        public void CaricaAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(StatisticaVociCedolinoCorrente.Azienda.Id);
            if (ListaAttivita != null && ListaAttivita.Count > 0) StatisticaVociCedolinoCorrente.Attivita = ListaAttivita.First();
        }
        /// <summary>
        /// Does nothing without an activity. The period is the first day of the current month, so
        /// month 3 of year A gives day 1 of March in year A.
        /// </summary>
        public void CaricaDipendenti()
        {
            if (StatisticaVociCedolinoCorrente.Attivita == null) return;
            DateTime periodo = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaDipendenti = provider.CaricaDipendenti(StatisticaVociCedolinoCorrente.Attivita.Id, periodo);
        }
        /// <summary>
        /// Loads the voci for the current selection, but only once a voce type is chosen.
        /// </summary>
        public void CaricaVoci()
        {
            if (StatisticaVociCedolinoCorrente.TipoVoce == null) return;
            ListaVoci = provider.CaricaVoci(StatisticaVociCedolinoCorrente);
        }

        #region praparazione stampa
        /// <summary>
        /// A voce must be chosen before the print starts, because the report heading reads its
        /// Codice and Descrizione.
        /// </summary>
        void StampaStatisticaVociCedolino()
        {
            if (StatisticaVociCedolinoCorrente.Voce == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare una voce", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The report is built on a separate STA thread, because ElsatixRepo is a window shown
            // with ShowDialog and WPF windows need STA. The thread also keeps the calling UI
            // thread free while the data loads.
            Thread thread = new Thread(() =>
            {
                CaricaStampaStatisticaVociCedolino();
            });
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
        }

        /// <summary>
        /// Runs on the worker thread started above. It fixes the year in the selection, loads the
        /// rows with progress shown through Riga, builds two heading parameters, and keeps the
        /// button disabled until the report window closes.
        /// </summary>
        void CaricaStampaStatisticaVociCedolino()
        {
            btnIsEnabled = false;
            StatisticaVociCedolinoCorrente.AnnoCorrente = AnnoCorrente;
            Riga = "Inizio calcolo";
            var lista = provider.CaricaStatisticaVociCedolinoStampa(StatisticaVociCedolinoCorrente, this);
            Riga = String.Empty;
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "Intestazione";
            // The heading names MeseCorrente and AnnoCorrente, not the DalMese to AlMese range
            // held in the selection.
            p.Valore = "Statistica voci cedolino  " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
            listaparametri.Add(p);
            p = new ParametriReport();
            p.Nome = "Intestazione1";
            p.Valore = "Azienda " + StatisticaVociCedolinoCorrente.Azienda.RagionprineVane +
                "  voce " + StatisticaVociCedolinoCorrente.Voce.Codice.ToString() + "-" + StatisticaVociCedolinoCorrente.Voce.Descrizione;
            listaparametri.Add(p);
            // The rows are shown through the StatisticaVociCedolinoStampa.rdlc layout together
            // with the two heading parameters.
            ElsatixRepo report = new ElsatixRepo("StatisticaVociCedolino", lista, "StatisticaVociCedolinoStampa.rdlc", listaparametri);
            report.ShowDialog();
            btnIsEnabled = true;
        }
        #endregion
        /// <summary>
        /// Closes the whole page by name. The constructor calls it when no company can be found.
        /// </summary>
        public void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("StatisticaVociCedolino");
        }

        /// <summary>
        /// Goes back one step in the ListaUC page stack.
        /// </summary>
        public void EsciPage()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Opens the single-voce print view, using this view model as its context.
        /// </summary>
        public void StampaDiretta()
        {
            InfoPage.VediPage<UCStatisticaVociCedolinoDiretta>(ListaUC, this);
        }

        /// <summary>
        /// Reloads the saved layouts for the selected report type. Nothing happens when no type is
        /// selected.
        /// </summary>
        public void CaricaTabulati()
        {
            if (TipoStampa == null) return;
            ListaFormule = provider.CaricaFormule(TipoStampa.Codice);
        }

        /// <summary>
        /// FileAllegato holds a Tabulato as XML text in base64. It is decoded to bytes, then
        /// deserialized from a memory stream. A layout with no Tipo of its own takes the Tipo of
        /// its Formule record.
        /// </summary>
        internal Tabulato CaricaTabulato(Formule item)
        {
            byte[] byteArray = Convert.FromBase64String(item.FileAllegato);
            Tabulato tab = new Tabulato();
            XmlSerializer xmlSer = new XmlSerializer(typeof(Tabulato));
            using (MemoryStream memStr = new MemoryStream(byteArray))
            {
                tab = (Tabulato)xmlSer.Deserialize(memStr);
                memStr.Close();
            }
            if (string.IsNullOrEmpty(tab.Tipo)) tab.Tipo = item.Tipo;
            return tab;
        }

        /// <summary>
        /// Starts an empty layout for the selected report type. The Formule record carries the type
        /// and the licence number taken from InfoGlobali, and the previous name is cleared before
        /// the editor opens.
        /// </summary>
        public void NuovoTabulato()
        {
            DocumentoCorrente = new Formule() { Tipo = TipoStampa.Codice, LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso) };
            NomeTabulatoPrecedente = null;
            TabulatoCorrente = new Tabulato() { Tipo = TipoStampa.Codice };
            InfoPage.VediPage<UCStatisticaVociCedolinoTabulato>(ListaUC, this);
        }

        /// <summary>
        /// Opens an existing layout. The record, its current name and the decoded Tabulato are set
        /// before the editor opens, because the editor works on these properties.
        /// </summary>
        public void ModificaTabulato(Formule formula)
        {
            DocumentoCorrente = formula;
            NomeTabulatoPrecedente = formula.Nome;
            TabulatoCorrente = CaricaTabulato(formula);
            InfoPage.VediPage<UCStatisticaVociCedolinoTabulato>(ListaUC, this);
        }

        /// <summary>
        /// Loads the voci that can be added to a layout. The activity Id is sent only when an
        /// activity is selected, otherwise null.
        /// </summary>
        public void CaricaVociTabulato()
        {
            if (StatisticaVociCedolinoCorrente.TipoVoce == null) return;
            ListaVoci = provider.CaricaVociTabulato(StatisticaVociCedolinoCorrente.TipoVoce.Codice
                , StatisticaVociCedolinoCorrente.Attivita == null ? null : (int?)StatisticaVociCedolinoCorrente.Attivita.Id);
        }

        /// <summary>
        /// Detail rows of type V are voci, and an IdRef of 0 stands for all voci. A voce already in
        /// the layout is refused, as is any single voce once the all-voci row exists.
        /// </summary>
        internal void PassaVoce()
        {
            if (StatisticaVociCedolinoCorrente.Voce == null) return;
            var o = TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(x => x.Tipo == "V" && x.IdRef == StatisticaVociCedolinoCorrente.Voce.Id);
            if (o != null)
            {
                MessageBox.Show("Voce già presente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            o = TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(x => x.Tipo == "V" && x.IdRef == 0);
            if (o != null)
            {
                MessageBox.Show("Già inserite tutte le voci!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            TabulatoDettaglio dett = new TabulatoDettaglio();
            // The new row takes the next position, one past the last row.
            dett.Ordine = OrdineDettaglio();
            dett.Tipo = "V";
            dett.IdRef = StatisticaVociCedolinoCorrente.Voce.Id;
            // Without a chosen value type the column shows the product, code P.
            if (StatisticaVociCedolinoCorrente.TipoValore == null) dett.TipoValore = "P";
            else dett.TipoValore = StatisticaVociCedolinoCorrente.TipoValore.Codice;
            TabulatoCorrente.TabulatoDettaglio.Add(dett);
        }
        /// <summary>
        /// Returns one more than the Ordine of the last row, or 1 when there are no rows. Rows
        /// ordered 1, 2, 3 give 4. This works because rows are only appended and CancellaVoce
        /// closes any gap.
        /// </summary>
        int OrdineDettaglio()
        {
            int ordine = 1;
            TabulatoDettaglio ultimo = TabulatoCorrente.TabulatoDettaglio.LastOrDefault();
            if (ultimo != null) ordine = ultimo.Ordine + 1;
            return ordine;
        }
        /// <summary>
        /// Adds the single all-voci row, IdRef 0, valued as product. It is refused when that row
        /// already exists, or when any single voce is present.
        /// </summary>
        internal void PassaTutte()
        {
            var o = TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(x => x.Tipo == "V" && x.IdRef == 0);
            if (o != null)
            {
                MessageBox.Show("Voce già presente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            o = TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(x => x.Tipo == "V" && x.IdRef != 0);
            if (o != null)
            {
                MessageBox.Show("Cancellare eventuali voci già presenti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            TabulatoDettaglio dett = new TabulatoDettaglio();
            dett.Ordine = OrdineDettaglio();
            dett.Tipo = "V";
            dett.IdRef = 0;
            dett.TipoValore = "P";
            TabulatoCorrente.TabulatoDettaglio.Add(dett);
        }

        /// <summary>
        /// Rows of type S show a bookmark. The same bookmark cannot be added twice, and these rows
        /// get no value type.
        /// </summary>
        internal void PassaSegnalibro(Segnalibri segnalibro)
        {
            var o = TabulatoCorrente.TabulatoDettaglio.FirstOrDefault(x => x.Tipo == "S" && x.IdRef == segnalibro.Id);
            if (o != null)
            {
                MessageBox.Show("Voce già presente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            TabulatoDettaglio dett = new TabulatoDettaglio();
            dett.Ordine = OrdineDettaglio();
            dett.Tipo = "S";
            dett.IdRef = segnalibro.Id;
            TabulatoCorrente.TabulatoDettaglio.Add(dett);
        }

        /// <summary>
        /// Removes a row and moves every later row up one place. Removing Ordine 2 from 1, 2, 3, 4
        /// leaves 1, 2, 3, so OrdineDettaglio stays correct.
        /// </summary>
        internal void CancellaVoce(TabulatoDettaglio dettaglio)
        {
            int ordine = dettaglio.Ordine;
            TabulatoCorrente.TabulatoDettaglio.Remove(dettaglio);
            var lista = TabulatoCorrente.TabulatoDettaglio.Where(x => x.Ordine > ordine);
            foreach (var item in lista) item.Ordine--;
        }

        /// <summary>
        /// A layout without a name is refused. Otherwise it is saved under the Id of
        /// DocumentoCorrente.
        /// </summary>
        internal void SalvaTabulato()
        {
            if (string.IsNullOrEmpty(TabulatoCorrente.Nome))
            {
                MessageBox.Show("Impostare il nome!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            provider.AggiornaTabulato(DocumentoCorrente.Id, TabulatoCorrente);
            MessageBox.Show("Tabulato correttamente salvato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// The confirmation defaults to No. After the delete, the layout list is reloaded before
        /// leaving the editor, so the list page shows the change.
        /// </summary>
        internal void CancellaTabulato()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaFormula(DocumentoCorrente);
            CaricaTabulati();
            EsciPage();
        }

        /// <summary>
        /// Needs a company and at least one layout row. It then loads the data for the report type
        /// and shows the matching report with its headings.
        /// </summary>
        internal void StampaTabulato()
        {
            if (StatisticaVociCedolinoCorrente.Azienda == null)
            {
                MessageBox.Show("Impostare l'azienda!", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (TabulatoCorrente.TabulatoDettaglio.Count() == 0)
            {
                MessageBox.Show("Attenzione! Bisogna selezionare almeno una voce", InfoGlobali.TitoloMessaggio);
                return;
            }

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport p;
            ElsatixRepo report;
            // The current cursor is kept so it can be put back once the wait cursor is no longer
            // needed during the data load.
            System.Windows.Input.Cursor cur = Mouse.OverrideCursor;
            //Stampa cedolone riepilogativo
            switch (TipoStampa.Codice)
            {
                case "CDR":
                    Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
                    // Cedolone data is built from the selection, the bookmarks and the layout
                    // rows.
                    var listacdr = provider.CaricaDatiTabulato(StatisticaVociCedolinoCorrente, ListaSegnalibri, TipoStampa.Codice, TabulatoCorrente);
                    Mouse.OverrideCursor = cur;
                    p = new ParametriReport();
                    p.Nome = "Intestazione";
                    p.Valore = "Cedolone riepilogativo da " + StatisticaVociCedolinoCorrente.DalMese.ToString() + " a " +
                        StatisticaVociCedolinoCorrente.AlMese.ToString() + " " + StatisticaVociCedolinoCorrente.AnnoCorrente.ToString();
                    listaparametri.Add(p);
                    p = new ParametriReport();
                    p.Nome = "Intestazione1";
                    p.Valore = "Azienda " + StatisticaVociCedolinoCorrente.Azienda.RagionprineVane;
                    // The activity is added to the second heading only when one is selected.
                    if (StatisticaVociCedolinoCorrente.Attivita != null) p.Valore += "   Attività " +
                        StatisticaVociCedolinoCorrente.Attivita.Codice.ToString() + " " + StatisticaVociCedolinoCorrente.Attivita.Descrizione;
                    listaparametri.Add(p);
                    // The flag only chooses the layout file. The data and the parameters are the
                    // same for both reports.
                    if (!swStampaCDRxDip)
                    {
                        report = new ElsatixRepo("StatisticaVociCedolino", listacdr, "StatisticaVociCedolinoTabulatoCDR.rdlc", listaparametri);
                        report.ShowDialog();
                    }
                    else
                    {
                        report = new ElsatixRepo("StatisticaVociCedolino", listacdr, "StatisticaVociCedolinoTabulatoCDRXDIP.rdlc", listaparametri);
                        report.ShowDialog();
                    }
                    break;
                case "SVM":
                case "SVT":
                    Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
                    // SVM and SVT share one data load. The code is passed to the provider, and
                    // only the heading text and the layout file differ afterwards.
                    var lista = provider.CaricaDatiTabulatoSV(StatisticaVociCedolinoCorrente, ListaSegnalibri, TipoStampa.Codice, TabulatoCorrente);
                    Mouse.OverrideCursor = cur;
                    p = new ParametriReport();
                    p.Nome = "Intestazione";
                    if (TipoStampa.Codice == "SVM") p.Valore = "Statistica voci per mese da " + StatisticaVociCedolinoCorrente.DalMese.ToString() + " a " +
                        StatisticaVociCedolinoCorrente.AlMese.ToString() + " " + StatisticaVociCedolinoCorrente.AnnoCorrente.ToString();
                    else p.Valore = "Statistica voci da " + StatisticaVociCedolinoCorrente.DalMese.ToString() + " a " +
                        StatisticaVociCedolinoCorrente.AlMese.ToString() + " " + StatisticaVociCedolinoCorrente.AnnoCorrente.ToString();
                    listaparametri.Add(p);
                    p = new ParametriReport();
                    p.Nome = "Intestazione1";
                    p.Valore = "Azienda " + StatisticaVociCedolinoCorrente.Azienda.RagionprineVane;
                    if (StatisticaVociCedolinoCorrente.Attivita != null) p.Valore += "   Attività " +
                        StatisticaVociCedolinoCorrente.Attivita.Codice.ToString() + " " + StatisticaVociCedolinoCorrente.Attivita.Descrizione;
                    listaparametri.Add(p);
                    // The report has 20 column headings, IntestazioneColonna01 to
                    // IntestazioneColonna20. Rows with Ordine above 20 get no heading, and ordine
                    // keeps the last number filled.
                    int ordine = 0;
                    foreach (var item in TabulatoCorrente.TabulatoDettaglio.Where(x => x.Ordine <= 20).OrderBy(x => x.Ordine))
                    {
                        p = new ParametriReport();
                        p.Nome = "IntestazioneColonna" + item.Ordine.ToString("00");
                        // A bookmark column is headed by its Codice, found by IdRef in a freshly
                        // loaded bookmark list. A voce column is headed by the description the
                        // provider returns.
                        if (item.Tipo == "S") p.Valore = Libreria.GestioneDB.CaricaDatiFiles<Segnalibri, segnalibri>().First(x => x.Id == item.IdRef).Codice;
                        else p.Valore = provider.DescrizioneVoce(item.IdRef);
                        listaparametri.Add(p);
                        ordine = item.Ordine;
                    }
                    // Fills the remaining headings with empty text. With three rows, headings 01
                    // to 03 are filled and 04 to 20 are added empty, so the report always gets all
                    // 20 parameters.
                    while (ordine < 20)
                    {
                        ordine++;
                        p = new ParametriReport();
                        p.Nome = "IntestazioneColonna" + ordine.ToString("00");
                        p.Valore = string.Empty;
                        listaparametri.Add(p);
                    }
                    if (TipoStampa.Codice == "SVM") report = new ElsatixRepo("StatisticaVociCedolino", lista, "StatisticaVociCedolinoTabulatoSVM.rdlc", listaparametri);
                    else report = new ElsatixRepo("StatisticaVociCedolino", lista, "StatisticaVociCedolinoTabulatoSVT.rdlc", listaparametri);
                    report.ShowDialog();
                    break;
            }
        }
    }
}
