/*
 * View-model for a WPF screen that prints data filtered by studio, company, activity and employee.
 * It produces two kinds of output. A "Tabulato" is a column printout whose layout is stored as
 * Base64 XML of a Tabulato object. A "Documento" is an RTF template with [#Code#] markers that is
 * merged once per result row. Stampa gathers the bookmarks (Segnalibri) the chosen item needs and
 * builds a SQL string whose joins are switched on by flags. It passes the string to
 * provider.CaricaDati, then hands the returned objects to CreaReportTabulato or
 * CreaReportDocumento, which read their properties by reflection. Page navigation pushes and pops
 * user controls on the ListaUC stack through InfoPage. Nothing in this class assigns ListaUC or
 * Pannello, so both must be set before any navigation method runs.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media;
using System.Windows.Threading;
using Controlli;
using Controlli.Command;
using Formulario.DataAccess;
using Formulario.Model;
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Microsoft.Win32;

namespace Formulario.VVModel
{
    public class FormularioVVM : ZENRELORModel
    {
        /// <summary>
        /// Data-access object used for every load, save and query run. It is assigned once in the
        /// constructor and never replaced.
        /// </summary>
        FormularioProvider provider;
        /// <summary>
        /// Backing field for WordVisible. The TipoDocumentoCorrente setter keeps it Hidden for
        /// Tabulato (Id 1) and Visible for any other type.
        /// </summary>
        private Visibility wordvisible;
        public Visibility WordVisible
        {
            get { return wordvisible; }
            set
            {
                wordvisible = value;
                OnPropertyChanged("WordVisible");
            }
        }

        /// <summary>
        /// Read only by CreaReportDocumento. When true, the merged document is written to a file
        /// chosen in a save dialog instead of being shown in the print preview.
        /// </summary>
        private bool esportaword;
        public bool EsportaWord
        {
            get { return esportaword; }
            set
            {
                esportaword = value;
                OnPropertyChanged("EsportaWord");
            }
        }

        #region "Gestione Ultraviewdock"
        /// <summary>
        /// Button panel filled by CreaPannelloFormulario. It is collapsed when a Tabulato or
        /// Documento page opens, and Esci makes it visible again once UCFormulario is back on top
        /// of ListaUC.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        private double altezzapannello;
        // Questa variabile serve per impostare l'altezza del pannello
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }
        /// <summary>
        /// Page stack shared with InfoPage.VediPage and InfoPage.EsciPage. Esci calls Peek right
        /// after popping, so the stack must still hold at least one page at that point.
        /// </summary>
        public Stack<UserControl> ListaUC;
        #endregion

        #region Comandi
        /// <summary>
        /// Every command is created in the constructor. All are always executable except
        /// AggiornaTabulatoCommand and CancellaTabulatoCommand, whose predicates are re-read by
        /// DelegateCommand.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand TabulatoCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand NuovoTabulatoCommand { get; private set; }
        public DelegateCommand AggiornaTabulatoCommand { get; private set; }
        public DelegateCommand CancellaTabulatoCommand { get; private set; }
        public DelegateCommand ImportaDocumentoCommand { get; private set; }
        #endregion

        #region Filtri

        /// <summary>
        /// Holds the filter selection that Stampa reads: Studio, Azienda, Attivita, Dipendente,
        /// TipoStampa, RiferimentoDate, the Dal/Al range, DataDocumento and the
        /// swForzaDateRapportoLavoro and swEscludiAttivitaChiuse switches.
        /// </summary>
        private Formulario.Model.Formulario formulariocorrente;
        public Formulario.Model.Formulario FormularioCorrente
        {
            get { return formulariocorrente; }
            set
            {
                formulariocorrente = value;
                OnPropertyChanged("FormularioCorrente");
            }
        }

        /// <summary>
        /// Studios from the provider. The constructor selects the first one, and
        /// CaricaAziendeStudio reads its Id, so an empty list leaves Studio null.
        /// </summary>
        private ObservableCollection<Studio> listastudi;
        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }

        /// <summary>
        /// Companies of the selected studio, refilled by CaricaAziendeStudio. CaricaAzienda only
        /// searches this list and never reloads it.
        /// </summary>
        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// Activities of the selected company. It is null until CaricaAttivita runs with a company
        /// selected, and is set back to null when the company is cleared.
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        private ObservableCollection<Dipendenti> listadipendenti;

        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }


        /// <summary>
        /// Saved formule of the current type and area: "XML" records for Tabulato and "RTF" records
        /// for Documento. The methods replace this collection rather than edit it, so a view built
        /// on an earlier instance keeps showing that instance.
        /// </summary>
        private ObservableCollection<Formule> listaformule;

        public ObservableCollection<Formule> ListaFormule
        {
            get { return listaformule; }
            set
            {
                listaformule = value;
                OnPropertyChanged("ListaFormule");
            }
        }


        /// <summary>
        /// The selected saved item. FileAllegato holds its Base64 payload, and an Id of 0 marks a
        /// record not yet stored. Later methods treat it as non-null once a command needs it.
        /// </summary>
        private Formule documentocorrente;

        public Formule DocumentoCorrente
        {
            get { return documentocorrente; }
            set
            {
                documentocorrente = value;
                OnPropertyChanged("DocumentoCorrente");
            }
        }

        /// <summary>
        /// Id 1 "Dettaglio" prints one line per row with group subtotals. Id 2 "Riepilogo" makes
        /// Stampa sum CedoliniPiede fields and add a GROUP BY over the other columns.
        /// </summary>
        private ObservableCollection<Tabelle> listatipistampa;

        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }


        /// <summary>
        /// Id 1 "Tabulato" and Id 2 "Documento". Stampa, CaricaDocumenti and the area logic all
        /// branch on these two Ids.
        /// </summary>
        private ObservableCollection<Tabelle> listatipidocumenti;

        public ObservableCollection<Tabelle> ListaTipiDocumenti
        {
            get { return listatipidocumenti; }
            set
            {
                listatipidocumenti = value;
                OnPropertyChanged("ListaTipiDocumenti");
            }
        }

        private Tabelle tipodocumentocorrente;

        /// <summary>
        /// The field is assigned before CaricaDocumentiCambioTipo runs because that method and
        /// CaricaDocumenti read TipoDocumentoCorrente.Id. A null value cannot be set without an
        /// exception, since those reads and the WordVisible line dereference it.
        /// </summary>
        public Tabelle TipoDocumentoCorrente
        {
            get { return tipodocumentocorrente; }
            set
            {
                tipodocumentocorrente = value;
                CaricaDocumentiCambioTipo();
                WordVisible = tipodocumentocorrente.Id == 1 ? Visibility.Hidden : Visibility.Visible;

                OnPropertyChanged("TipoDocumentoCorrente");
            }
        }

        /// <summary>
        /// Area names offered only for Documento type. The first entry "TUTTE" means no area
        /// filter, and the list is rebuilt each time the type changes.
        /// </summary>
        private ObservableCollection<string> listaarea;

        public ObservableCollection<string> ListaArea
        {
            get { return listaarea; }
            set
            {
                listaarea = value;
                OnPropertyChanged("ListaArea");
            }
        }

        private string areacorrente;

        /// <summary>
        /// Every assignment reloads and filters ListaFormule through CaricaDocumentiCambioArea.
        /// CaricaDocumentiCambioTipo also assigns this property, so changing the type can reload
        /// the list twice.
        /// </summary>
        public string AreaCorrente
        {
            get { return areacorrente; }
            set
            {
                areacorrente = value;
                CaricaDocumentiCambioArea();
                OnPropertyChanged("AreaCorrente");
            }
        }

        /// <summary>
        /// Full bookmark catalogue, loaded once in the constructor. Stampa maps each [#Code#]
        /// marker of a template to an entry here by Codice. CreaReportDocumento looks here for
        /// bookmarks with no table, whose value is computed locally.
        /// </summary>
        private ObservableCollection<Segnalibri> listasegnalibri;

        public ObservableCollection<Segnalibri> ListaSegnalibri
        {
            get { return listasegnalibri; }
            set
            {
                listasegnalibri = value;
                OnPropertyChanged("ListaSegnalibri");
            }
        }


        private Segnalibri segnalibrocorrente;

        public Segnalibri SegnalibroCorrente
        {
            get { return segnalibrocorrente; }
            set
            {
                segnalibrocorrente = value;
                OnPropertyChanged("SegnalibroCorrente");
            }
        }

        /// <summary>
        /// Loaded lazily by VediTabulato or Documento, only while it is still null, so the provider
        /// is asked once per view-model.
        /// </summary>
        private ObservableCollection<Segnalibrifiltri> listasegnalibrifiltri;

        public ObservableCollection<Segnalibrifiltri> ListaSegnalibriFiltri
        {
            get { return listasegnalibrifiltri; }
            set
            {
                listasegnalibrifiltri = value;
                OnPropertyChanged("ListaSegnalibriFiltri");
            }
        }

        private ObservableCollection<Segnalibrifiltritabelle> segnalibrifiltritabelle;

        public ObservableCollection<Segnalibrifiltritabelle> SegnalibriFiltriTabelle
        {
            get { return segnalibrifiltritabelle; }
            set
            {
                segnalibrifiltritabelle = value;
                OnPropertyChanged("SegnalibriFiltriTabelle");
            }
        }

        /// <summary>
        /// Id 1 has an empty description and applies no filter. Id 2 "Indeterminato" adds
        /// DataTerminePrevista is null to the query, and Id 3 "Determinato" adds is not null.
        /// </summary>
        private ObservableCollection<Tabelle> listatipoassunzione;

        public ObservableCollection<Tabelle> ListaTipoAssunzione
        {
            get { return listatipoassunzione; }
            set
            {
                listatipoassunzione = value;
                OnPropertyChanged("ListaTipoAssunzione");
            }
        }


        private Tabelle tipoassunzionecorrente;

        public Tabelle TipoAssunzioneCorrente
        {
            get { return tipoassunzionecorrente; }
            set
            {
                tipoassunzionecorrente = value;
                OnPropertyChanged("TipoAssunzioneCorrente");
            }
        }


        /// <summary>
        /// Id 1 is empty and applies no filter. Id 2 "Pieno" keeps rows with OrePartTime null or 0,
        /// and Id 3 "Parziale" keeps non-zero OrePartTime. Any entry with a description forces the
        /// rapportilavorovarianti join, because that table holds OrePartTime.
        /// </summary>
        private ObservableCollection<Tabelle> listatempoassunzione;

        public ObservableCollection<Tabelle> ListaTempoAssunzione
        {
            get { return listatempoassunzione; }
            set
            {
                listatempoassunzione = value;
                OnPropertyChanged("ListaTempoAssunzione");
            }
        }


        private Tabelle tempoassunzionecorrente;

        public Tabelle TempoAssunzioneCorrente
        {
            get { return tempoassunzionecorrente; }
            set
            {
                tempoassunzionecorrente = value;
                OnPropertyChanged("TempoAssunzioneCorrente");
            }
        }


        /// <summary>
        /// Picks which date column the Dal/Al range filters in Stampa: 1 hire date, 2 dismissal
        /// date, 3 relationships in force during the range, 4 the company's studio relationship, 5
        /// the five extension dates.
        /// </summary>
        private ObservableCollection<Tabelle> listariferimentodate;

        public ObservableCollection<Tabelle> ListaRiferimentoDate
        {
            get { return listariferimentodate; }
            set
            {
                listariferimentodate = value;
                OnPropertyChanged("ListaRiferimentoDate");
            }
        }

        #endregion

        #region Gestione Tabulati
        private string nometabulatofiltro;

        public string NomeTabulatoFiltro
        {
            get { return nometabulatofiltro; }
            set
            {
                nometabulatofiltro = value;
                // The predicate is assigned again on each change, which makes the view re-evaluate
                // its items. ListaTabulatoView must already exist, so CaricaTabulati has to run
                // before this filter is used.
                ListaTabulatoView.Filter = new Predicate<object>(ListaTabulatoFiltroDati);
                OnPropertyChanged("NomeTabulatoFiltro");
            }
        }

        /// <summary>
        /// Default collection view over the ListaFormule instance built by CaricaTabulati. It is
        /// tied to that instance and is rebuilt only when CaricaTabulati runs again.
        /// </summary>
        public ICollectionView ListaTabulatoView;

        private Tabulato tabulatocorrente;

        public Tabulato TabulatoCorrente
        {
            get { return tabulatocorrente; }
            set
            {
                tabulatocorrente = value;
                OnPropertyChanged("TabulatoCorrente");
            }
        }

        private TabulatoDettaglio tabulatodettagliocorrente;

        public TabulatoDettaglio TabulatoDettaglioCorrente
        {
            get { return tabulatodettagliocorrente; }
            set
            {
                tabulatodettagliocorrente = value;
                OnPropertyChanged("TabulatoDettaglioCorrente");
            }
        }

        /// <summary>
        /// The descriptions "Totali" and "Conta" are the same strings CreaReportTabulato compares
        /// with TabulatoDettaglio.TotaliConta. The empty entry means the column gets no total.
        /// </summary>
        private ObservableCollection<Tabelle> listatotaliconta;

        public ObservableCollection<Tabelle> ListaTotaliConta
        {
            get { return listatotaliconta; }
            set
            {
                listatotaliconta = value;
                OnPropertyChanged("ListaTotaliConta");
            }
        }

        /// <summary>
        /// Choices for the print order. CaricaListaOrdineStampaTabulato puts an empty Segnalibri
        /// first, so "no ordering" can be picked, then adds the bookmark of each detail row.
        /// </summary>
        private ObservableCollection<Segnalibri> listaordinestampatabulato;

        public ObservableCollection<Segnalibri> ListaOrdineStampaTabulato
        {
            get { return listaordinestampatabulato; }
            set
            {
                listaordinestampatabulato = value;
                OnPropertyChanged("ListaOrdineStampaTabulato");
            }
        }
        #endregion

        #region Gestione Documenti

        private string nomedocumentofiltro;

        public string NomeDocumentoFiltro
        {
            get { return nomedocumentofiltro; }
            set
            {
                nomedocumentofiltro = value;
                // Same mechanism as NomeTabulatoFiltro, but applied to ListaDocumentoView, which
                // must have been created before this is set.
                ListaDocumentoView.Filter = new Predicate<object>(ListaDocumentoFiltroDati);
                OnPropertyChanged("NomeDocumentoFiltro");
            }
        }

        public ICollectionView ListaDocumentoView;
        #endregion
        /// <summary>
        /// The steps run in a fixed order. FormularioCorrente must exist before CaricaAziendeStudio
        /// reads Studio. The TipoDocumentoCorrente assignment loads ListaFormule through its
        /// setter, and the defaults for TipoStampa and RiferimentoDate must be in place before
        /// Stampa can run.
        /// </summary>
        public FormularioVVM(FormularioProvider provider)
        {
            this.provider = provider;

            FormularioCorrente = new Formulario.Model.Formulario();

            //Carica Studi
            ListaStudi = this.provider.CaricaStudio();
            // If the provider returns no studio, Studio stays null and CaricaAziendeStudio fails
            // on Studio.Id. At least one studio is therefore required.
            FormularioCorrente.Studio = ListaStudi.FirstOrDefault();


            CaricaAziendeStudio();
            //Carico Segnalibri

            ListaSegnalibri = this.provider.CaricaSegnalibri();
            // Activity and employee lists start empty. They are filled as the user picks a company
            // and an activity.
            ListaAttivita = null;
            ListaDipendenti = null;

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Id = 1, Descrizione = "Dettaglio" });
            ListaTipiStampa.Add(new Tabelle() { Id = 2, Descrizione = "Riepilogo" });

            ListaTipiDocumenti = new ObservableCollection<Tabelle>();
            ListaTipiDocumenti.Add(new Tabelle() { Id = 1, Descrizione = "Tabulato" });
            ListaTipiDocumenti.Add(new Tabelle() { Id = 2, Descrizione = "Documento" });

            ListaTotaliConta = new ObservableCollection<Tabelle>();
            ListaTotaliConta.Add(new Tabelle() { Id = 1, Descrizione = "" });
            ListaTotaliConta.Add(new Tabelle() { Id = 2, Descrizione = "Totali" });
            ListaTotaliConta.Add(new Tabelle() { Id = 3, Descrizione = "Conta" });


            StampaCommand = new DelegateCommand(o => Stampa(), o => true);

            FormularioCorrente.TipoStampa = ListaTipiStampa.FirstOrDefault();
            // The setter loads the Tabulato list at once. When InfoGlobali.LicenzaUso is "21", the
            // second assignment switches to Documento (Id 2) and reloads the list as RTF records.
            TipoDocumentoCorrente = ListaTipiDocumenti.FirstOrDefault();
            if (InfoGlobali.LicenzaUso == "21")
                TipoDocumentoCorrente = ListaTipiDocumenti.FirstOrDefault(z => z.Id == 2);

            TabulatoCommand = new DelegateCommand(o => Tabulato(), o => true);
            NuovoTabulatoCommand = new DelegateCommand(o => NuovoTabulato(), o => true);
            // DelegateCommand re-queries these predicates. Saving needs a named Tabulato with a
            // licence value, and deleting needs a named, already stored one.
            AggiornaTabulatoCommand = new DelegateCommand(o => AggiornaTabulato(), o => CanAggiornaTabulato());
            CancellaTabulatoCommand = new DelegateCommand(o => CancellaTabulato(), o => CanCancellaTabulato());

            ImportaDocumentoCommand = new DelegateCommand(o => ImportaDocumento(), o => true);

            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);

            SegnalibriFiltriTabelle = provider.CaricaSegnalibriFiltriTabelle();
            ListaTipoAssunzione = new ObservableCollection<Tabelle>();
            ListaTipoAssunzione.Add(new Tabelle() { Id = 1, Descrizione = "" });
            ListaTipoAssunzione.Add(new Tabelle() { Id = 2, Descrizione = "Indeterminato" });
            ListaTipoAssunzione.Add(new Tabelle() { Id = 3, Descrizione = "Determinato" });

            ListaTempoAssunzione = new ObservableCollection<Tabelle>();
            ListaTempoAssunzione.Add(new Tabelle() { Id = 1, Descrizione = "" });
            ListaTempoAssunzione.Add(new Tabelle() { Id = 2, Descrizione = "Pieno" });
            ListaTempoAssunzione.Add(new Tabelle() { Id = 3, Descrizione = "Parziale" });

            ListaRiferimentoDate = new ObservableCollection<Tabelle>();
            ListaRiferimentoDate.Add(new Tabelle() { Id = 1, Descrizione = "Assunzione" });
            ListaRiferimentoDate.Add(new Tabelle() { Id = 2, Descrizione = "Licenziamento" });
            ListaRiferimentoDate.Add(new Tabelle() { Id = 3, Descrizione = "Forza" });
            ListaRiferimentoDate.Add(new Tabelle() { Id = 4, Descrizione = "Presa in carica" });
            ListaRiferimentoDate.Add(new Tabelle() { Id = 5, Descrizione = "Proroga" });
            FormularioCorrente.RiferimentoDate = ListaRiferimentoDate.FirstOrDefault();
        }
        #region Metodi per i filtri
        /// <summary>
        /// Opens the company search dialog. A chosen company is written only into InfoGlobali (Id
        /// cast to short? and name), not into FormularioCorrente. A cancelled dialog returns null
        /// and changes nothing.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda wpf = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende appoggio = wpf.ShowDialog();
            if (appoggio != null)
            {
                InfoGlobali.IdAziendaCorrente = (short?)appoggio.Id;
                InfoGlobali.AziendaCorrente = appoggio.RagionprineVane;
            }
        }

        /// <summary>
        /// Requires FormularioCorrente.Studio to be set. It selects the first company, so Stampa
        /// filters by that company until the selection is cleared. An empty list leaves Azienda
        /// null, and the query then falls back to the whole studio.
        /// </summary>
        public void CaricaAziendeStudio()
        {
            ListaAziende = provider.CaricaAziende(FormularioCorrente.Studio.Id);
            FormularioCorrente.Azienda = ListaAziende.FirstOrDefault();
        }
        /// <summary>
        /// Searches only the loaded ListaAziende. An id that is not there sets Azienda to null, and
        /// Stampa then filters by studio instead.
        /// </summary>
        public void CaricaAzienda(Int16 idAzienda)
        {
            FormularioCorrente.Azienda = ListaAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        /// <summary>
        /// Without a company it clears the activity list and the selected employee. Otherwise it
        /// loads the activities of FormularioCorrente.Azienda.Id.
        /// </summary>
        public void CaricaAttivita()
        {
            if (FormularioCorrente.Azienda == null)
            {
                ListaAttivita = null;
                FormularioCorrente.Dipendente = null;
            }
            else
                ListaAttivita = provider.CaricaAttivita(FormularioCorrente.Azienda.Id);
        }

        /// <summary>
        /// With no activity selected it returns early and leaves ListaDipendenti as it was.
        /// </summary>
        public void CaricaDipendenti()
        {
            if (FormularioCorrente.Attivita == null)
                return;
            ListaDipendenti = provider.CaricaDipendenti(FormularioCorrente.Attivita.Id);
        }
        #endregion

        /// <summary>
        /// Pushes the Tabulato list page onto ListaUC with this view-model as its data object.
        /// </summary>
        private void Tabulato()
        {
            InfoPage.VediPage<UCTabulatoVisualizza>(ListaUC, (object)this);
        }

        /// <summary>
        /// Always loads "XML" records, whatever TipoDocumentoCorrente is. It rebuilds
        /// ListaTabulatoView on the new collection so NomeTabulatoFiltro acts on it.
        /// </summary>
        public void CaricaTabulati()
        {
            ListaFormule = provider.CaricaFormule("XML");
            ListaTabulatoView = CollectionViewSource.GetDefaultView(ListaFormule);
        }

        /// <summary>
        /// The payload goes from Base64 to bytes, and an XmlSerializer for Tabulato turns the bytes
        /// back into an object. The new Tabulato created first is replaced by the deserialized one.
        /// A null or malformed FileAllegato throws from Convert.FromBase64String or from
        /// Deserialize.
        /// </summary>
        internal Tabulato CaricaTabulato(Formule item)
        {
            System.Xml.Serialization.XmlSerializer serializer;

            byte[] output = Convert.FromBase64String(item.FileAllegato);
            Tabulato appoggio = new Tabulato();
            serializer = new System.Xml.Serialization.XmlSerializer(typeof(Tabulato));
            MemoryStream stream = new MemoryStream(output);
            appoggio = (Tabulato)serializer.Deserialize(stream);
            stream.Close();
            return appoggio;
        }

        /// <summary>
        /// The match is case-insensitive because both sides are upper-cased. For example, filter
        /// "ass" keeps "Elenco Assunti". An empty or null filter keeps every record, and a null
        /// item is dropped.
        /// </summary>
        private bool ListaTabulatoFiltroDati(object item)
        {
            Formule record = (Formule)item;
            if (record == null)
                return false;
            if (!string.IsNullOrEmpty(NomeTabulatoFiltro))
                return record.Nome.ToUpper().Contains(NomeTabulatoFiltro.ToUpper());
            return true;
        }

        /// <summary>
        /// Same rule as ListaTabulatoFiltroDati, but driven by NomeDocumentoFiltro.
        /// </summary>
        private bool ListaDocumentoFiltroDati(object item)
        {
            Formule record = (Formule)item;
            if (record == null)
                return false;
            if (!string.IsNullOrEmpty(NomeDocumentoFiltro))
                return record.Nome.ToUpper().Contains(NomeDocumentoFiltro.ToUpper());
            return true;
        }

        /// <summary>
        /// Starts an unsaved Tabulato: Id stays 0, Tipo is "XML", and LicenzaUso is parsed from
        /// InfoGlobali.LicenzaUso. Convert.ToInt32 throws there if that value is not numeric.
        /// </summary>
        private void NuovoTabulato()
        {
            DocumentoCorrente = new Formule()
            {
                Tipo = "XML",
                LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso)
            };
            TabulatoCorrente = new Tabulato();
            TabulatoCorrente.TabulatoDettaglio = new ObservableCollection<TabulatoDettaglio>();
            // An empty detail list with grouping off. VediTabulato keeps this object because the
            // Id is 0.
            TabulatoCorrente.swRaggruppamento = false;

            VediTabulato();
        }

        public void VediTabulato()
        {
            // The order list is reset first, so a new Tabulato opens with an empty list without
            // the blank leading entry. A saved one gets the full list from
            // CaricaListaOrdineStampaTabulato.
            ListaOrdineStampaTabulato = new ObservableCollection<Segnalibri>();
            // A new printout has Id 0 and keeps the empty Tabulato made in NuovoTabulato. A saved
            // one is deserialized from bridator attachment.
            if (DocumentoCorrente.Id != 0)
            {
                TabulatoCorrente = CaricaTabulato(DocumentoCorrente);
                CaricaListaOrdineStampaTabulato();
            }

            if (ListaSegnalibriFiltri == null)
                ListaSegnalibriFiltri = provider.CaricaSegnalibriFiltri();
            InfoPage.VediPage<UCTabulato>(ListaUC, this);
        }

        /// <summary>
        /// Sends the current Id and the edited Tabulato object to the provider. This method does
        /// not update DocumentoCorrente.
        /// </summary>
        private void AggiornaTabulato()
        {
            provider.AggiornaTabulato(DocumentoCorrente.Id, TabulatoCorrente);
        }

        /// <summary>
        /// Saving needs both objects, a LicenzaUso value on the record and a non-empty Tabulato
        /// name.
        /// </summary>
        private bool CanAggiornaTabulato()
        {
            if (TabulatoCorrente == null)
                return false;
            if (DocumentoCorrente == null)
                return false;
            if (!DocumentoCorrente.LicenzaUso.HasValue)
                return false;
            return !string.IsNullOrEmpty(TabulatoCorrente.Nome);
        }

        /// <summary>
        /// Returns silently when the record has no LicenzaUso. The confirmation box defaults to No.
        /// After deletion the current page is popped from ListaUC.
        /// </summary>
        private void CancellaTabulato()
        {
            if (!DocumentoCorrente.LicenzaUso.HasValue)
                return;
            MessageBoxResult messaggio = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (messaggio == MessageBoxResult.No)
                return;
            provider.CancellaFormula(DocumentoCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Only a stored record (Id not 0) with a named Tabulato can be deleted, so a new, unsaved
        /// Tabulato keeps the command disabled.
        /// </summary>
        private bool CanCancellaTabulato()
        {
            if (TabulatoCorrente == null)
                return false;
            if (DocumentoCorrente == null)
                return false;
            if (string.IsNullOrEmpty(TabulatoCorrente.Nome))
                return false;
            return DocumentoCorrente.Id != 0;
        }

        /// <summary>
        /// Removes the selected detail row, then rebuilds the order list so the removed bookmark is
        /// no longer offered. Removing a null or missing row leaves the collection unchanged.
        /// </summary>
        public void CancellaRigoTabulato()
        {
            TabulatoCorrente.TabulatoDettaglio.Remove(TabulatoDettaglioCorrente);
            CaricaListaOrdineStampaTabulato();
        }

        /// <summary>
        /// A fresh collection whose first element is an empty Segnalibri, so the first choice means
        /// no ORDER BY. Then it adds one bookmark per detail row, in detail order.
        /// </summary>
        private void CaricaListaOrdineStampaTabulato()
        {
            ListaOrdineStampaTabulato = new ObservableCollection<Segnalibri>();
            ListaOrdineStampaTabulato.Add(new Segnalibri());

            foreach (TabulatoDettaglio item in TabulatoCorrente.TabulatoDettaglio)
                ListaOrdineStampaTabulato.Add(item.Segnalibro);
        }

        /// <summary>
        /// Reloads the list, then for Documento type builds the area list from non-null areas,
        /// without duplicates. For example, areas "Paghe", "Paghe", "Contratti" and null give
        /// TUTTE, Paghe, Contratti. With more than one entry, AreaCorrente becomes the first entry
        /// and the list keeps only records whose Area equals it.
        /// </summary>
        public void CaricaDocumentiCambioTipo()
        {
            CaricaDocumenti();
            ListaArea = new ObservableCollection<string>();
            if (TipoDocumentoCorrente.Id == 2)
            {
                ListaArea.Add("TUTTE");
                foreach (Formule recformule in ListaFormule.Where(z => z.Area != null))
                {
                    // FirstOrDefault returns null only when no equal string is present, so this
                    // works as a contains test and keeps each area once.
                    if (ListaArea.FirstOrDefault(z => z == recformule.Area) == null)
                        ListaArea.Add(recformule.Area);
                }

                if (ListaArea.Count() > 1)
                {
                    AreaCorrente = ListaArea[0];
                    ListaFormule = new ObservableCollection<Formule>(ListaFormule.Where(z => z.Area == AreaCorrente));
                }
            }
        }

        /// <summary>
        /// Reloads all records of the current type. "TUTTE" keeps them all. Otherwise, for
        /// Documento type, only records whose Area equals AreaCorrente stay, so a null AreaCorrente
        /// keeps only records without an area.
        /// </summary>
        public void CaricaDocumentiCambioArea()
        {
            CaricaDocumenti();
            if (AreaCorrente == "TUTTE")
                return;
            if (TipoDocumentoCorrente.Id == 2)
                ListaFormule = new ObservableCollection<Formule>(ListaFormule.Where(z => z.Area == AreaCorrente));
        }

        /// <summary>
        /// Chooses the record type from TipoDocumentoCorrente: "RTF" for Documento (Id 2) and "XML"
        /// for Tabulato. It selects the first record, or null when the list is empty.
        /// </summary>
        public void CaricaDocumenti()
        {
            string tipo = "XML";
            if (TipoDocumentoCorrente.Id == 2)
            {
                tipo = "RTF";
                ListaDocumentoView = CollectionViewSource.GetDefaultView(ListaFormule);
            }

            ListaFormule = provider.CaricaFormule(tipo);
            DocumentoCorrente = ListaFormule.FirstOrDefault();
        }

        /// <summary>
        /// Loads the filter bookmarks on first use, then pushes the Documento list page onto
        /// ListaUC.
        /// </summary>
        private void Documento()
        {
            if (ListaSegnalibriFiltri == null)
                ListaSegnalibriFiltri = provider.CaricaSegnalibriFiltri();
            InfoPage.VediPage<UCDocumentoVisualizza>(ListaUC, this);
        }

        /// <summary>
        /// Runs a print in six steps. It collects bookmarks from the selected Tabulato or RTF
        /// template and builds the SELECT columns. It then chooses the root table and joins, and
        /// appends WHERE filters, GROUP BY and ORDER BY. It sends the query to the provider and
        /// renders the rows.
        /// </summary>
        private void Stampa()
        {
            // listasegnalibri fixes the column order and must match the property order of the
            // objects CaricaDati returns. appoggiotabulato stays an empty Tabulato for documents.
            // mainrichtextbox holds the loaded template only for documents.
            var listasegnalibri = new ObservableCollection<Segnalibri>();
            Tabulato appoggiotabulato = new Tabulato();
            RichTextBox mainrichtextbox = new RichTextBox();

            if (TipoDocumentoCorrente.Id == 1)
            {
                appoggiotabulato = CaricaTabulato(DocumentoCorrente);
                foreach (TabulatoDettaglio item in appoggiotabulato.TabulatoDettaglio)
                    listasegnalibri.Add(item.Segnalibro);

                // When the employee name is a column, a hidden Id column for the same relationship
                // is added. CreaReportTabulato removes it from the column list and uses it to
                // detect group changes between different employees with the same name.
                if (listasegnalibri.FirstOrDefault(z => z.Codice == "RagionprineVaneDipendente") != null)
                {
                    listasegnalibri.Add(new Segnalibri()
                    {
                        Codice = "IdRagionprineVaneDipendente",
                        TipoCampo = "Int32",
                        NomeTabella = "RapportiLavoro",
                        NomeCampo = "Id",
                        swAnagrafica = true
                    });
                }
            }
            else
            {

                // The stored attachment is Base64 of RTF text. It is decoded and loaded into an
                // off-screen RichTextBox so its plain text can be scanned for markers.
                byte[] appoggio = Convert.FromBase64String(DocumentoCorrente.FileAllegato);

                TextRange textRange =
                    new TextRange(mainrichtextbox.Document.ContentStart, mainrichtextbox.Document.ContentEnd);
                MemoryStream stream = new MemoryStream(appoggio);
                stream.Position = 0;
                textRange.Load(stream, DataFormats.Rtf);
                stream.Close();

                string text = new TextRange(mainrichtextbox.Document.ContentStart, mainrichtextbox.Document.ContentEnd)
                    .Text;

                // Each [#...#] marker gives one bookmark looked up by Codice in ListaSegnalibri.
                // For example, "Spett. [#CodiceAzienda#] del [#DataStampa#]" yields CodiceAzienda
                // then DataStampa. A marker used twice is found twice. The next search starts two
                // characters after the current opening.
                int posaperta = text.IndexOf("[#");
                while (posaperta > -1)
                {
                    int poschiusa = text.IndexOf("#]", posaperta);
                    listasegnalibri.Add(ListaSegnalibri.FirstOrDefault(z =>
                        z.Codice == text.Substring(posaperta + 2, poschiusa - posaperta - 2)));
                    posaperta = text.IndexOf("[#", posaperta + 2);
                }
            }

            // No bookmarks means nothing to select, so the method ends without a query or a
            // message.
            if (listasegnalibri.Count() == 0)
                return;

            // Each column fragment ends in a comma. The last comma is cut off once all columns are
            // added.
            string query = "SELECT ";

            // The first flags record which company-side tables the columns use. swConFrom is set
            // by any column outside those tables and decides whether the query starts from
            // rapportilavoro (employees) or from aziende.
            bool swAzienda = false;
            bool swAziendaSedi = false;
            bool swAziendaCaricheAnagrafica = false;
            bool swAziendaStudioAnagrafica = false;
            bool swContoCorrenteAzienda = false;
            bool swAziendeAttivita = false;
            bool swConFrom = false;
            string stringaanagraficarl = "anagraficaRL";

            // Only bookmarks with a table become SQL columns. Table-less ones such as DataStampa
            // are filled during the merge by CreaReportDocumentoValorizzaSegnalibro.
            foreach (Segnalibri item in listasegnalibri.Where(z => !string.IsNullOrEmpty(z.NomeTabella)).Distinct())
            {
                switch (item.NomeTabella)
                {
                    case "Aziende":

                        switch (item.Codice)
                        {
                            // Each legal-representative field goes through
                            // CreaStringaQueryRappresentanteLegale, which adds a CASE column and
                            // switches on the cariche and company joins.
                            case "RappresentanteLegaleAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "RagionprineVane", item.Codice);
                                break;
                            case "RappresentanteLegaleDataNascitaAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "DataNascita", item.Codice);
                                break;
                            case "RappresentanteLegaleLuogoNascitaAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "LuogoNascita", item.Codice);
                                break;
                            case "RappresentanteLegaleCodiceFiscaleAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "CodiceFiscale", item.Codice);
                                break;
                            // The address becomes three columns (address type, address, civic
                            // number). The first and last get fixed aliases, and the middle one
                            // uses the bookmark code.
                            case "RappresentanteLegaleIndirizzoLegaleAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "TipologiaIndirizzoLegale", "RappresentanteTipologiaIndirizzoLegaleAzienda");
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "IndirizzoLegale", item.Codice);
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "NumeroCivicoLegale", "RappresentanteLegaleNumeroCivicoLegaleAzienda");
                                break;
                            case "RappresentanteLegaleComuneLegaleAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "ComuneLegale", item.Codice);
                                break;
                            case "RappresentanteIndirizzoLegaleAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "IndirizzoLegale", item.Codice);
                                break;
                            case "RappresentanteNumeroTelefono1Azienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "NumeroTelefono1", item.Codice);
                                break;
                            case "RappresentanteLegaleDocumentoTipoAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "DocumentoTipo", item.Codice);
                                break;
                            case "RappresentanteLegaleDocumentoNumeroAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "DocumentoNumero", item.Codice);
                                break;
                            case "RappresentanteLegaleDocumentoDataAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "DocumentoData", item.Codice);
                                break;
                            case "RappresentanteLegaleDocumentoLuogoRilascioAzienda":
                                CreaStringaQueryRappresentanteLegale(ref query, ref swAziendaCaricheAnagrafica,
                                    ref swAzienda, "DocumentoLuogoRilascio", item.Codice);
                                break;
                            // Studio fields come from the studio's anagrafica under the alias
                            // anagaziendastudio. The helper sets the flag that adds that join.
                            case "StudioRagionprineVane":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "RagionprineVane", item.Codice);
                                break;
                            case "StudioCodiceFiscale":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "CodiceFiscale", item.Codice);
                                break;
                            case "StudioLuogoNascita":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "LuogoNascita", item.Codice);
                                break;
                            case "StudioDataNascita":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "DataNascita", item.Codice);
                                break;
                            case "StudioComuneLegale":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "ComuneLegale", item.Codice);
                                break;
                            case "StudioIndirizzoLegale":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "IndirizzoLegale", item.Codice);
                                break;
                            case "StudioCAPLegale":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "CapLegale", item.Codice);
                                break;
                            case "StudioPartitaIva":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "PartitaIva", item.Codice);
                                break;
                            case "StudioNumeroTelefono1":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "NumeroTelefono1", item.Codice);
                                break;
                            case "StudioNumeroFax":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "NumeroFax", item.Codice);
                                break;
                            case "StudioEmail":
                                CreaStringaQueryStudio(ref query, ref swAziendaStudioAnagrafica, ref swAzienda, "IndirizzoEmail", item.Codice);
                                break;
                            // The company IBAN is read from conticorrenti joined on the company's
                            // anagrafica. This needs both the IBAN join and the company join.
                            case "IbanAzienda":
                                query += " conticorrenti.Iban as IbanAzienda,";
                                swContoCorrenteAzienda = true;
                                swAzienda = true;
                                break;
                            // The address expands into type, address and civic number, like the
                            // legal representative's address.
                            case "IndirizzoLegaleAzienda":
                                query += "anagazienda.TipologiaIndirizzoLegale as TipologiaIndirizzoLegaleAzienda,";
                                query += "anagazienda." + item.NomeCampo + " as " + item.Codice + ",";
                                query += "anagazienda.NumeroCivicoLegale as NumeroCivicoLegaleAzienda,";
                                swAzienda = true;
                                break;
                            default:
                                // Fields flagged swAnagrafica are read from the company anagrafica
                                // alias anagazienda. The others are read from the company table by
                                // name.
                                if (item.swAnagrafica == true)
                                    query += "anagazienda." + item.NomeCampo + " as " + item.Codice + ",";
                                else
                                    query += item.NomeTabella + "." + item.NomeCampo + " as " + item.Codice + ",";
                                swAzienda = true;
                                break;
                        }

                        break;
                    // Branch-office fields use the alias anagaziendasedi. The working address
                    // expands into three columns, with the type and civic number under fixed names
                    // ending in "Sede"/"Sedi".
                    case "AziendeSedi":
                        swAziendaSedi = true;
                        if (item.Codice != "SedeIndirizzoLavoro")
                            query += "anagaziendasedi." + item.NomeCampo + " as " + item.Codice + ",";
                        else
                        {
                            query += "anagaziendasedi.TipologiaIndirizzoLegale as TipologiaIndirizzoLegaleSede,";
                            query += "anagaziendasedi." + item.NomeCampo + " as " + item.Codice + ",";
                            query += "anagaziendasedi.NumeroCivicoLegale as NumeroCivicoLegaleSedi,";
                        }

                        break;
                    // Company activity columns keep their table name. swAziendeAttivita later
                    // picks either a CROSS APPLY of the first activity or a join through the
                    // employee's variant.
                    case "AziendeAttivita":
                        query += item.NomeTabella + "." + item.NomeCampo + " as " + item.Codice + ",";
                        swAziendeAttivita = true;
                        break;
                    case "AziendeCarichprineVani":
                        // For TipoSoggetto codes 01, 02, 07 and 09 the column holds the literal
                        // 'TITOLARE'. Otherwise it holds the field cast to varchar.
                        query += " (CASE WHEN anagazienda.TipoSoggetto='01' then 'TITOLARE'";
                        query += " WHEN anagazienda.TipoSoggetto='02' THEN 'TITOLARE'";
                        query += " WHEN anagazienda.TipoSoggetto='07' THEN 'TITOLARE'";
                        query += " WHEN anagazienda.TipoSoggetto='09' THEN 'TITOLARE'";
                        query += " ELSE Cast(" + item.NomeTabella + "." + item.NomeCampo + " as varchar)";
                        query += " END) as " + item.Codice + ",";
                        break;
                    default:
                        // Any other table is employee data. Fields flagged swAnagrafica read from
                        // the employee anagrafica alias held in stringaanagraficarl. Only
                        // Dettaglio prints get the special computed columns below.
                        string stringanomi = item.NomeTabella;
                        if (item.swAnagrafica == true)
                            stringanomi = stringaanagraficarl;
                        if (FormularioCorrente.TipoStampa.Id == 1)
                        {
                            switch (item.Codice)
                            {
                                case "IndirizzoLegaleDipendente":
                                    query += stringanomi + ".TipologiaIndirizzoLegale as TipologiaIndirizzoLegaleDipendente,";
                                    query += stringanomi + "." + item.NomeCampo + " as " + item.Codice + ",";
                                    query += stringanomi + ".NumeroCivicoLegale as NumeroCivicoLegaleDipendente,";
                                    break;
                                case "TipoAssunzioneDipendente":
                                    // A relationship counts as "Determinato" when it has a planned
                                    // end date or when its variant has one of the two listed
                                    // TipologiaUnilav codes. Every other case counts as
                                    // "Indeterminato".
                                    query += "CASE WHEN " + stringanomi + ".datatermineprevista is not null THEN 'Determinato' ";
                                    query += " WHEN rapportilavorovarianti.TipologiaUnilav ='A.02.00' then 'Determinato'";
                                    query += " WHEN rapportilavorovarianti.TipologiaUnilav ='A.02.01' then 'Determinato'";
                                    query += " else 'Indeterminato' end  as " + item.Codice + ",";
                                    break;
                                case "TipoDistribuzioneOrarioSettimanaleDipendente":
                                    // Besides the weekly-schedule type this adds the rest day and
                                    // seven per-day hour columns. These extra columns are not
                                    // bookmarks, so they appear only in the SQL result.
                                    query += stringanomi + ".tipoorariosettimanale as " + item.Codice + ",rapportilavorovarianti.giornoriposo as giornoriposo,";
                                    query += stringanomi + ".orelunedi," + stringanomi + ".oremartedi," + stringanomi + ".oremercoledi," + stringanomi + ".oregiovedi,";
                                    query += stringanomi + ".orevenerdi," + stringanomi + ".oresabato," + stringanomi + ".oredomenica,";
                                    break;
                                case "OreSettimanaliDipendente":
                                    // Hours come from three places. If both the part-time and
                                    // weekly hours on the row are null, the contract's weekly
                                    // hours are used. If weekly hours are set, the variant's
                                    // weekly hours are used. Otherwise the part-time hours are
                                    // used.
                                    query += "CASE WHEN " + stringanomi + ".OrePartTime is null and " + stringanomi + ".OreSettimanali is null THEN contratti.OreSettimanali ";
                                    query += "WHEN " + stringanomi + ".OreSettimanali is not null THEN RapportiLavoroVarianti.OreSettimanali ";
                                    query += " else " + stringanomi + ".OrePartTime end  as " + item.Codice + ",";
                                    break;
                                case "PatINAILDipendente":
                                    // The position number and the control code are cast to text
                                    // and joined with a space into one column.
                                    query += "cast(aziendeinailposizioni.numero as varchar)+ ' '+ cast(aziendeinailposizioni.ControCodice as varchar) as " + item.Codice + ",";
                                    break;
                                case "PatINAILDescrizioneDipendente":
                                    query += "aziendeinailposizioni.descrizione as " + item.Codice + ",";
                                    break;
                                case "IBANDipendente":
                                    query += " conticorrentidipendente.Iban as " + item.Codice + ",";
                                    break;
                                case "IBANDipendenteAzienda":
                                    query += " conticorrentidipendenteazienda.Iban as " + item.Codice + ",";
                                    break;
                                case "TipoIncassoDipendente":
                                    query += " tipiincassi.Descrizione as " + item.Codice + ",";
                                    break;
                                case "AttivitaCedolino":
                                    query += " aziendeattivita.Codice as " + item.Codice + ",";
                                    break;
                                case "Sindacato":
                                    query += " sindacatidipendente.descrizione as " + item.Codice + ",";
                                    break;
                                case "SindacatoProfilo":
                                    query += " sindacatiprofilidipendente.descrizione as " + item.Codice + ",";
                                    break;
                                case "ElementiRetributiviDipendente":
                                    // A scalar subquery calls the database function
                                    // CalcoloElementiRetributivi with each variant's Id.
                                    query += " (SELECT [dbo].[CalcoloElementiRetributivi](rapportilavorovarianti.Id)) as ElementiRetributiviDipendente ,";
                                    break;
                                case "LivelloPeriodoProva":
                                    // The fixed-term trial period is used when the relationship is
                                    // fixed-term, by the same tests as TipoAssunzioneDipendente,
                                    // and the grade defines that period. In any other case the
                                    // ordinary trial period is used.
                                    query += " CASE WHEN ((rapportilavoro.datatermineprevista is not null";
                                    query += " or rapportilavorovarianti.TipologiaUnilav = 'A.02.00'";
                                    query += " or rapportilavorovarianti.TipologiaUnilav = 'A.02.01')";
                                    query += " and livelli.periodoprovatempodeterminato is not null) ";
                                    query += " then livelli.periodoprovatempodeterminato ";
                                    query += " else livelli.periodoprova end  as " + item.Codice + ",";
                                    break;
                                default:
                                    query += stringanomi + "." + item.NomeCampo + " as " + item.Codice + ",";
                                    break;
                            }

                        }
                        else
                        {
                            if (item.NomeTabella == "CedoliniPiede")
                            {
                                // In Riepilogo mode, CedoliniPiede fields are summed and aliased
                                // by NomeCampo instead of Codice. The other columns are grouped
                                // later, so the sums are per group.
                                query += "sum( " + stringanomi + "." + item.NomeCampo + ") as " + item.NomeCampo + ",";
                            }

                            else
                                query += stringanomi + "." + item.NomeCampo + " as " + item.Codice + ",";
                        }

                        // Any bookmark reaching this default branch roots the query on
                        // rapportilavoro.
                        swConFrom = true;
                        break;
                }
            }

            // Drops the final comma. For example, "SELECT a as A,b as B," becomes "SELECT a as A,b
            // as B".
            query = query.Substring(0, query.Length - 1);


            // swConFrom is set by any bookmark outside the company tables, so the query is rooted
            // on rapportilavoro with the employee's anagrafica under the alias in
            // stringaanagraficarl. Otherwise it is rooted on aziende and bridator anagrafica.
            if (swConFrom)
                query = query + " FROM rapportilavoro INNER JOIN anagrafica AS " + stringaanagraficarl + " ON rapportilavoro.IdAnagrafica =" + stringaanagraficarl + ".Id ";
            else
            {
                // A company-only query starts from aziende with its anagrafica already joined.
                // swAzienda is reset so the next block does not join aziende a second time.
                query += " FROM aziende ";
                query += " INNER JOIN anagrafica as anagazienda ON aziende.IdAnagrafica = anagazienda.Id";
                swAzienda = false;
            }

            // An employee query with company columns reaches the company and its anagrafica
            // through rapportilavoro.IdAzienda.
            if (swAzienda == true)
            {
                query += " INNER JOIN aziende ON rapportilavoro.IdAzienda = aziende.Id ";
                query += " INNER JOIN anagrafica as anagazienda ON aziende.IdAnagrafica = anagazienda.Id";
            }

            if (swAziendaCaricheAnagrafica == true)
            {
                // Left joins keep companies that have no cariche rows. The CASE columns then fall
                // back to NULL for other subject types.
                query += " left JOIN aziendecarichprinevani ON aziendecarichprinevani.IdAziende = aziende.Id ";
                query += " left JOIN anagrafica AS anagaziendacariche ON aziendecarichprinevani.IdAnagrafica =anagaziendacariche.Id  ";
            }

            if (swAziendaStudioAnagrafica == true)
            {
                query += " left JOIN studio ON studio.Id = aziende.Studio ";
                query += " left JOIN anagrafica AS anagaziendastudio ON studio.IdAnagrafica =anagaziendastudio.Id  ";
            }

            if (swContoCorrenteAzienda == true)
                query += " left JOIN conticorrenti ON conticorrenti.IdAnagrafica = aziende.IdAnagrafica ";

            // This second set of flags is derived from the bookmarks and filters. Each one adds a
            // single join or CROSS APPLY below.
            bool swRapporttLavoroVarianti = false;
            bool swCedolini = false;
            bool swCedoliniTipi = false;
            bool swdatevalorizzate = false;
            bool swEnti = false;
            bool swQualifiche = false;
            bool swLivelli = false;
            bool swContratti = false;
            bool swContrattiRapportoLavoro = false;
            bool swIban = false;
            bool swIbanAzienda = false;
            bool swTipoIncasso = false;
            bool swPATInail = false;
            bool swAttivitaCedolino = false;
            bool swCentroCosto = false;
            bool swMeseCompetenza = false;
            bool swAttivita = false;
            bool swForzaSemestre = false;
            bool swProfiloSindacale = false;

            // Date filters apply when both dates are set in order, or when only one of them is
            // set. A lifted comparison with a null side is false, so both null, or Dal later than
            // Al, means no date filter at all.
            if (FormularioCorrente.Dal <= FormularioCorrente.Al
                || (FormularioCorrente.Dal != null && FormularioCorrente.Al == null)
                || (FormularioCorrente.Dal == null && FormularioCorrente.Al != null))
                swdatevalorizzate = true;
            // Table and code names are compared in lower case, so the catalogue's capitalisation
            // does not matter.
            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "rapportilavorovarianti") != null)
                swRapporttLavoroVarianti = true;

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "cedolini") != null)
                swCedolini = true;

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "cedolinipiede") != null)
                swCedolini = true;

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "cedolinitipi") != null)
            {
                swCedolini = true;
                swCedoliniTipi = true;
            }

            // Payslips hang off variants, so any payslip table also needs the
            // rapportilavorovarianti join.
            if (swCedolini)
                swRapporttLavoroVarianti = true;

            // aziendeenti is joined through the variant's activity only when the company-level
            // INPS registration code is not requested. That code is served by the CROSS APPLY of
            // the first aziendeenti row instead.
            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "aziendeenti") != null && listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "matricolainpsperazienda") == null)
            {
                swRapporttLavoroVarianti = true;
                swEnti = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "qualifiche") != null)
            {
                swRapporttLavoroVarianti = true;
                swQualifiche = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "livelli") != null)
            {
                swRapporttLavoroVarianti = true;
                swLivelli = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "centricosto") != null)
            {
                swRapporttLavoroVarianti = true;
                swCentroCosto = true;
            }

            // Contracts come through the variant when variant fields are printed. Otherwise they
            // come through the first contract of the company's activity
            // (swContrattiRapportoLavoro).
            if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "contratti") != null)
            {
                if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "rapportilavorovarianti") != null)
                    swRapporttLavoroVarianti = true;
                else swContrattiRapportoLavoro = true;
                swContratti = true;
            }

            // OreSettimanaliDipendente reads contratti inside its CASE, so it needs the same
            // contract join as contract bookmarks.
            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "oresettimanalidipendente") != null)
            {
                if (listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "rapportilavorovarianti") != null)
                    swRapporttLavoroVarianti = true;
                else
                    swContrattiRapportoLavoro = true;
                swContratti = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "patinaildipendente") != null)
            {
                swRapporttLavoroVarianti = true;
                swPATInail = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "patinaildescrizionedipendente") != null)
            {
                swRapporttLavoroVarianti = true;
                swPATInail = true;
            }

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "ibandipendente") != null)
                swIban = true;

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "ibandipendenteazienda") != null)
                swIbanAzienda = true;

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "tipoincassodipendente") != null)
                swTipoIncasso = true;

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "attivitacedolino") != null)
                swAttivitaCedolino = true;

            // The TempoAssunzione filter reads OrePartTime from rapportilavorovarianti, so the
            // join must be present.
            if (tempoassunzionecorrente != null && !string.IsNullOrEmpty(tempoassunzionecorrente.Descrizione))
                swRapporttLavoroVarianti = true;

            // The activity filter in the WHERE clause reads
            // rapportilavorovarianti.IdAziendeAttivita, so the variant join must be present.
            if (FormularioCorrente.Attivita != null)
                swRapporttLavoroVarianti = true;

            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "matricolainpsperazienda") != null)
                swAttivita = true;

            // When no variant bookmark is printed, the company's "forza semestre" value is read
            // from the first aziendeenti row via CROSS APPLY.
            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "forzasemestreprecedente") != null
                && listasegnalibri.FirstOrDefault(z => z.NomeTabella.ToLower() == "rapportilavorovarianti") == null)
                swForzaSemestre = true;

            // Union and union-profile names come from the employment relationship. Printing either
            // also adds the variant join.
            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "sindacato" || z.Codice.ToLower() == "sindacatoprofilo") != null)
            {
                swRapporttLavoroVarianti = true;
                swProfiloSindacale = true;
            }

            if (swAttivita == true || swForzaSemestre == true)
                query += " CROSS APPLY(SELECT TOP (1) aziendeenti.matricola,aziendeenti.forzasemestreprecedente from aziendeenti where aziendeenti.idaziende = aziende.Id )AS aziendeenti ";

            // With no per-employee activity join available, company activity columns come from the
            // company's first activity, under the table's own name.
            if (swAziendeAttivita == true && swEnti == false && swRapporttLavoroVarianti == false)
            {
                query += " CROSS APPLY (  SELECT TOP (1) aziendeattivita.id,aziendeattivita.idaziende,aziendeattivita.Atecofin2025 ,aziendeattivita.DescrizioneAttivita2007,aziendeattivita.datainizioattivita, aziendeattivita.datafineattivita ";
                query += " from aziendeattivita  where aziendeattivita.idaziende=aziende.Id)AS AziendeAttivita  ";
            }

            // An inner join, so relationships with no variant rows are left out and each variant
            // produces its own output row.
            if (swRapporttLavoroVarianti == true)
                query += " INNER JOIN rapportilavorovarianti ON rapportilavoro.Id = rapportilavorovarianti.IdRapportoLavoro ";

            if (swCedolini == true)
            {
                // Payslip footers are left-joined so payslips without a footer still appear.
                // cedolinitipi is joined when a date range filters on its mesecompetenza or when
                // its fields are printed.
                query += " INNER JOIN cedolini ON rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti ";
                query += " LEFT OUTER JOIN CedoliniPiede ON cedolini.Id = CedoliniPiede.IdCedolini";

                if (swdatevalorizzate == true || swCedoliniTipi == true)
                    query += " INNER JOIN cedolinitipi ON cedolini.IdCedoliniTipi = cedolinitipi.Id";
            }

            if (swEnti == true)
            {
                // Enti are reached through the variant's activity and the link table
                // aziendeattivitaenti. Each linked ente adds a row.
                query += " INNER JOIN aziendeattivita ON aziendeattivita.Id  =rapportilavorovarianti.IdAziendeAttivita";
                query += " INNER JOIN aziendeattivitaenti ON aziendeattivitaenti.IdAttivita= aziendeattivita.Id ";
                query += " INNER JOIN aziendeenti ON aziendeattivitaenti.IdAziendeEnti= aziendeenti.Id";
            }

            if (swQualifiche == true)
                query += " INNER JOIN qualifiche ON qualifiche.Id  =rapportilavorovarianti.IdQualifica";

            if (swLivelli == true)
                query += " left JOIN livelli ON livelli.Id  =rapportilavorovarianti.IdLivello";

            if (swCentroCosto == true)
                query += " left JOIN centricosto ON centricosto.Id  =rapportilavorovarianti.IdCentroCosto";

            if (swContratti == true)
            {
                // The contract comes from the company's first activity. That activity is taken
                // through aziendeattivitadaazienda unless the first-activity CROSS APPLY above
                // already provides AziendeAttivita. In either case the first linked contract is
                // left-joined.
                if (swContrattiRapportoLavoro == true)
                {
                    if (swAziendeAttivita == false)
                        query +=
                            " CROSS APPLY(SELECT TOP (1) aziendeattivita.id from aziendeattivita where aziendeattivita.idaziende = aziende.Id )AS aziendeattivitadaazienda ";
                    if (swAziendeAttivita == true && swEnti == false && swRapporttLavoroVarianti == false)
                        query +=
                            " CROSS APPLY(SELECT TOP (1) aziendeattivitacontratti.id,aziendeattivitacontratti.idcontratto,aziendeattivitacontratti.idattivita from aziendeattivitacontratti where aziendeattivitacontratti.idattivita = aziendeattivita.id )AS aziendeattivitacontratti ";
                    else
                        query +=
                            " CROSS APPLY(SELECT TOP (1) aziendeattivitacontratti.id,aziendeattivitacontratti.idcontratto,aziendeattivitacontratti.idattivita from aziendeattivitacontratti where aziendeattivitacontratti.idattivita = aziendeattivitadaazienda.id )AS aziendeattivitacontratti ";

                    query+= " left JOIN contratti on contratti.id = aziendeattivitacontratti.Idcontratto ";
                }
                else
                    query += " INNER JOIN contratti ON contratti.Id  =rapportilavorovarianti.IdContratto";
            }

            if (swAziendaSedi == true)
            {
                // For employees, the branch office is the IdSede of the variant's activity. The
                // variant and activity joins are added here when no earlier flag has added them.
                if (swConFrom == true)
                {
                    if (swRapporttLavoroVarianti == false)
                        query += " INNER JOIN rapportilavorovarianti ON rapportilavoro.Id = rapportilavorovarianti.IdRapportoLavoro ";
                    if (swEnti == false)
                        query += " INNER JOIN aziendeattivita ON aziendeattivita.Id  =rapportilavorovarianti.IdAziendeAttivita";
                    query += " left JOIN aziendesedi on aziendesedi.Id=aziendeattivita.IdSede";
                    query += " left JOIN anagrafica as anagaziendasedi on aziendesedi.IdAnagrafica =anagaziendasedi.Id";
                }
                else
                {
                    // For companies, the first branch office comes from CROSS APPLY when the
                    // first-activity CROSS APPLY is present. Otherwise every branch is joined,
                    // giving one row per branch.
                    if (swAziendeAttivita == true)
                    {
                        query +=
                            " CROSS APPLY (SELECT TOP(1) AziendeSedi.IdAnagrafica from aziendesedi where AziendeSedi.idaziende = aziende.Id)AS AziendeSedi";
                        query +=
                            " left JOIN anagrafica as anagaziendasedi on AziendeSedi.IdAnagrafica = anagaziendasedi.Id ";
                    }
                    else
                    {
                        query += " inner JOIN aziendesedi ON aziendesedi.IdAziende = aziende.Id ";
                        query += " left JOIN anagrafica AS anagaziendasedi ON aziendesedi.IdAnagrafica =anagaziendasedi.Id ";
                    }
                }
            }


            if (swPATInail == true)
                query += " left join aziendeinailposizioni ON aziendeinailposizioni.Id = rapportilavorovarianti.IdPosizioneInail ";

            // These joins use the anagraficaRL alias, which exists only in employee-rooted
            // queries.
            if (swIban == true)
                query += " left JOIN conticorrenti AS conticorrentidipendente ON conticorrentidipendente.IdAnagrafica =anagraficaRL.Id";

            if (swIbanAzienda == true)
                query += " LEFT OUTER JOIN conticorrenti AS conticorrentidipendenteazienda ON conticorrentidipendenteazienda.Id =rapportilavoro.IdContoCorrenteAzienda";

            if (swTipoIncasso == true)
                query += " left JOIN tipiincassi ON tipiincassi.Id =anagraficaRL.IdTipoIncasso";

            // aziendeattivita is joined here only when the enti block has not already joined it
            // under the same name.
            if (swAttivitaCedolino == true && swEnti == false)
                query += " INNER JOIN aziendeattivita ON aziendeattivita.Id  =rapportilavorovarianti.IdAziendeAttivita";

            if (swCedolini == true && listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "mesecompetenzacedolino") != null)
                swMeseCompetenza = true;

            if (swProfiloSindacale == true)
            {
                query += " left JOIN sindacatiprofili AS sindacatiprofilidipendente ON sindacatiprofilidipendente.Id = rapportilavoro.IdProfiloSindacato ";
                query +=
                    " left JOIN sindacati AS sindacatidipendente ON sindacatidipendente.Id = sindacatiprofilidipendente.Idsindacato ";
            }

            // The Contains check looks for the exact join text, including its double space, so the
            // activity join is not added a second time.
            if (listasegnalibri.FirstOrDefault(z => z.Codice.ToLower() == "descrizioneaziendeattivita") != null)
                if (!query.Contains(
                        " INNER JOIN aziendeattivita ON aziendeattivita.Id  =rapportilavorovarianti.IdAziendeAttivita"))
                    query +=
                        " INNER JOIN aziendeattivita ON aziendeattivita.Id  =rapportilavorovarianti.IdAziendeAttivita";

            // swhwa records that a WHERE clause has been written, so later conditions are appended
            // with "and".
            bool swhwa = false;
            // With a company selected, the filter is on that company. Employee queries filter on
            // rapportilavoro.IdAzienda and company queries on aziende.Id. With no company, every
            // company of the studio is included, so Studio must be set.
            if (FormularioCorrente.Azienda != null)
            {
                if (swConFrom == true)
                    query += " where rapportilavoro.IdAzienda=" + FormularioCorrente.Azienda.Id;
                else query += " where aziende.Id=" + FormularioCorrente.Azienda.Id;
                swhwa = true;

            }
            else
            {
                query += " where aziende.Studio=" + FormularioCorrente.Studio.Id;
                swhwa = true;
            }

            if (FormularioCorrente.Attivita != null)
            {
                if (swhwa)
                    query += " and ";
                else
                    query += " where ";
                query += "rapportilavorovarianti.IdAziendeAttivita=" + FormularioCorrente.Attivita.Id;
            }

            if (FormularioCorrente.Dipendente != null)
            {
                if (swhwa)
                    query += " and ";
                else
                    query += " where ";
                // The employee filter uses the anagrafica Id of the selected employee, so it keeps
                // every relationship that person has.
                query += "rapportilavoro.IdAnagrafica=" + FormularioCorrente.Dipendente.IdAnagrafica;
            }

            if (swdatevalorizzate == true)
            {
                if (swCedolini == true)
                {
                    // Payslip periods are filtered on an integer year*100+month. For example, year
                    // Y and month 7 give Y*100+7. A missing date becomes 0, and 0 adds no bound.
                    int datacedolinodal = FormularioCorrente.Dal == null ? 0 :
                        FormularioCorrente.Dal.Value.Year * 100 + FormularioCorrente.Dal.Value.Month;
                    int datacedolinoal = FormularioCorrente.Al == null ? 0 :
                        FormularioCorrente.Al.Value.Year * 100 + FormularioCorrente.Al.Value.Month;

                    if (datacedolinodal > 0)
                        query += " and cedolinitipi.mesecompetenza>=" + datacedolinodal;
                    if (datacedolinoal > 0)
                        query += " and cedolinitipi.mesecompetenza<=" + datacedolinoal;
                }

                // Relationship-date filters apply when no payslip table is used, or when
                // swForzaDateRapportoLavoro forces them next to the payslip period. They use the
                // named parameters @dal and @al, and FormularioCorrente is passed to CaricaDati
                // with the query.
                if (swCedolini == false || FormularioCorrente.swForzaDateRapportoLavoro == true)
                {
                    switch (FormularioCorrente.RiferimentoDate.Id)
                    {
                        case 1:
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Dal))
                                query += " and rapportilavoro.dataassunzione>=@dal";
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Al))
                                query += " and rapportilavoro.dataassunzione<=@al";
                            break;
                        case 2:
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Dal))
                                query +=
                                    " and rapportilavoro.datalicenziamento is not null and rapportilavoro.datalicenziamento>=@dal";
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Al))
                                query +=
                                    " and rapportilavoro.datalicenziamento is not null and rapportilavoro.datalicenziamento<=@al";
                            break;
                        // "In force" means not dismissed before Dal and hired by Al. With variants
                        // joined, the variant must also not have ended before Dal.
                        case 3:
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Dal))
                                query +=
                                    " and (rapportilavoro.datalicenziamento is null or rapportilavoro.datalicenziamento>=@dal ) ";
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Al))
                                query += " and rapportilavoro.dataassunzione<=@al";
                            if (swRapporttLavoroVarianti == true)
                                query +=
                                    " and (rapportilavorovarianti.DataFine is null or rapportilavorovarianti.DataFine>=@dal ) ";
                            break;
                        // This case appends bridator own connector even when neither date is set. The
                        // company's studio relationship must overlap [Dal, Al].
                        case 4:
                            if (swhwa)
                                query += " and ";
                            else
                                query += " where ";
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Dal) && !FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Al))
                            {
                                query +=
                                    " ((aziende.StudioInizioRapporto is null or aziende.StudioInizioRapporto<=@al ) ";
                                query += " and (aziende.StudioFineRapporto is null or aziende.StudioFineRapporto>=@dal))";
                            }

                            break;
                        case 5:
                            // A row passes when any of the five extension dates is on or after Dal
                            // and any of them is on or before Al. The two bounds may be met by
                            // different extension columns.
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Dal))
                                query += " and (rapportilavoro.dataproroga is not null and rapportilavoro.dataproroga>=@dal or (rapportilavoro.DataProroga2 is not null and rapportilavoro.DataProroga2>=@dal) or (rapportilavoro.dataproroga3 is not null and rapportilavoro.dataproroga3>=@dal) or (rapportilavoro.dataproroga4 is not null and rapportilavoro.dataproroga4>=@dal) or (rapportilavoro.dataproroga5 is not null and rapportilavoro.dataproroga5>=@dal))";
                            if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.Al))
                                query += " and (rapportilavoro.dataproroga is not null and rapportilavoro.dataproroga<=@al or (rapportilavoro.dataproroga2 is not null and rapportilavoro.dataproroga2<=@al) or (rapportilavoro.dataproroga3 is not null and rapportilavoro.dataproroga3<=@al) or (rapportilavoro.dataproroga4 is not null and rapportilavoro.dataproroga4<=@al) or (rapportilavoro.dataproroga5 is not null and rapportilavoro.dataproroga5<=@al))";
                            break;
                    }
                }
            }

            // Entry 1 has an empty description and adds nothing. The other two test whether a
            // planned end date exists.
            if (TipoAssunzioneCorrente != null && !string.IsNullOrEmpty(TipoAssunzioneCorrente.Descrizione))
            {
                switch (TipoAssunzioneCorrente.Id)
                {
                    case 2:
                        query += " and rapportilavoro.DataTerminePrevista is null ";
                        break;
                    case 3:
                        query += " and rapportilavoro.DataTerminePrevista is not null ";
                        break;
                }
            }

            if (TempoAssunzioneCorrente != null && !string.IsNullOrEmpty(TempoAssunzioneCorrente.Descrizione))
            {
                switch (TempoAssunzioneCorrente.Id)
                {
                    case 2:
                        query += " and (rapportilavorovarianti.OrePartTime is null or rapportilavorovarianti.OrePartTime=0)";
                        break;
                    case 3:
                        query +=
                            " and rapportilavorovarianti.OrePartTime is not null and rapportilavorovarianti.OrePartTime<>0";
                        break;
                }
            }

            // For a Tabulato, each detail row marked swPresente adds a not-empty condition that
            // depends on its field type: non-zero for numbers, not null for dates and strings.
            if (appoggiotabulato != null && appoggiotabulato.TabulatoDettaglio != null)
            {
                foreach (TabulatoDettaglio item in appoggiotabulato.TabulatoDettaglio.Where(z => z.swPresente))
                {
                    query += " and ";
                    switch (item.Segnalibro.TipoCampo)
                    {
                        case "Int32":
                        case "TinyInt":
                        case "Int16":
                        case "Decimal":
                            query += item.Segnalibro.NomeTabella + "." + item.Segnalibro.NomeCampo + " <>0 ";
                            break;
                        case "Boolean":
                            query += item.Segnalibro.NomeTabella + "." + item.Segnalibro.NomeCampo + " ==-1 ";
                            break;
                        case "DateTime":
                        case "String":
                            query += item.Segnalibro.NomeTabella + "." + item.Segnalibro.NomeCampo + " is not null ";
                            break;
                    }
                }
            }

            // Excluding closed activities needs the variant join. Without it the switch is
            // ignored.
            if (FormularioCorrente.swEscludiAttivitaChiuse == true && swRapporttLavoroVarianti == true)
                query += " and (rapportilavorovarianti.DataFine is null ) ";

            // Only nominations without an end date count, so legal-representative columns show the
            // current holder.
            if (swAziendaCaricheAnagrafica == true)
            {
                if (FormularioCorrente.Azienda != null)
                    query += " and (aziendecarichprinevani.datafinenomina is null ) ";
                else
                {
                    if (swhwa)
                        query += " and (aziendecarichprinevani.datafinenomina is null ) ";
                    else
                        query += " where (aziendecarichprinevani.datafinenomina is null ) ";
                }
            }

            if (FormularioCorrente.TipoStampa.Id == 2)
            {
                // Riepilogo groups by every printed column except the summed CedoliniPiede fields.
                // Employee anagrafica fields use the anagraficaRL alias, and the trailing comma is
                // removed.
                query += " GROUP BY ";
                foreach (Segnalibri item in listasegnalibri)
                {
                    if (item.NomeTabella != "CedoliniPiede") 
                    query += item.swAnagrafica == true ? stringaanagraficarl + "." + item.NomeCampo + "," : item.NomeTabella + "." + item.NomeCampo + ",";
                }
                query = query.Substring(0, query.Length - 1);
            }

            // The ORDER BY comes from the Tabulato's chosen order. The blank first entry of
            // ListaOrdineStampaTabulato has no table, so it adds no ordering.
            if (appoggiotabulato.OrdineStampa != null)
                if (appoggiotabulato.OrdineStampa.swAnagrafica == true)
                    query += " ORDER BY " + stringaanagraficarl + "." + appoggiotabulato.OrdineStampa.NomeCampo;
                else
                {
                    if (!string.IsNullOrEmpty(appoggiotabulato.OrdineStampa.NomeTabella))
                        query += " ORDER BY " + appoggiotabulato.OrdineStampa.NomeTabella + "." +
                                 appoggiotabulato.OrdineStampa.NomeCampo;
                }

            if (appoggiotabulato.OrdineStampa != null)
            {
                if (swMeseCompetenza)
                    query += " , CedoliniTipi.MeseCompetenza";
            }
            else
            {
                // Documents have no saved order. They are sorted by company code only when
                // CodiceAzienda is one of their markers.
                if (TipoDocumentoCorrente.Id == 2)
                {
                    if (listasegnalibri.FirstOrDefault(z => z.Codice == "CodiceAzienda") != null)
                        query += " ORDER BY aziende.codice";
                }
            }

            // The provider runs the query. The reports then read each returned object's properties
            // by reflection, matched by position for tabulati and by Codice for documents.
            ObservableCollection<object> myObject = provider.CaricaDati(listasegnalibri, query, FormularioCorrente);

            if (myObject.Count() == 0)
            {
                MessageBox.Show("Attenzione non ci sono dati per i filtri selezionati", InfoGlobali.TitoloMessaggio);
            }
            else
            {
                if (TipoDocumentoCorrente.Id == 1)
                    CreaReportTabulato(myObject, listasegnalibri, appoggiotabulato);
                else
                {
                    // The wait cursor is set before the merge is queued on the current dispatcher
                    // at Background priority. CreaReportDocumento sets it back to Arrow when it
                    // finishes.
                    Mouse.OverrideCursor = Cursors.Wait;
                    Dispatcher.CurrentDispatcher.Invoke(
                        new Action(() => CreaReportDocumento(myObject, listasegnalibri, mainrichtextbox)),
                        DispatcherPriority.Background);
                }
            }
        }

        /// <summary>
        /// Builds a FlowDocument table with five parts: a title row, a header row, one row per
        /// result object, group subtotal rows in Dettaglio mode, and a grand-total row. It applies
        /// column widths and shows the result in an ElsatixXPS dialog.
        /// </summary>
        private void CreaReportTabulato(ObservableCollection<object> lista, ObservableCollection<Segnalibri> listasegnalibri,
            Tabulato tabulato)
        {

            // The hidden employee Id added by Stampa is dropped, so headers, column count and
            // width indexes cover visible columns only. The result objects still carry the
            // property.
            if (listasegnalibri.FirstOrDefault(z => z.Codice == "IdRagionprineVaneDipendente") != null)
                listasegnalibri.Remove(listasegnalibri.FirstOrDefault(z => z.Codice == "IdRagionprineVaneDipendente"));
            FlowDocument mcFlowDoc = new FlowDocument();
            Table tabella = new Table();
            mcFlowDoc.Blocks.Add(tabella);
            mcFlowDoc.ColumnGap = 0;

            if (tabulato.swOrientamentoOrizzontale)
            {
                // Sizes are in WPF device-independent units of 1/96 inch. Landscape is 1084.8 by
                // 787.2 (11.3 by 8.2 inches) and portrait is 816 by 1084.8 (8.5 by 11.3 inches).
                mcFlowDoc.ColumnWidth = 960.0;
                mcFlowDoc.PageHeight = Convert.ToDouble(787.2);
                mcFlowDoc.PageWidth = Convert.ToDouble(1084.8);
                mcFlowDoc.PagePadding = new Thickness(30, 20, 10, 40);
            }
            else
            {
                mcFlowDoc.ColumnWidth = 720.0;
                mcFlowDoc.PageHeight = Convert.ToDouble(1084.8);
                mcFlowDoc.PageWidth = Convert.ToDouble(816);
                mcFlowDoc.PagePadding = new Thickness(20,30, 40, 10);
            }

            tabella.Background = Brushes.White;


            //Volori Intestazione
            int colonne = listasegnalibri.Count();
            //Aggiunge le colonne alla tabella
            tabella.RowGroups.Add(new TableRowGroup());
            tabella.RowGroups[0].Rows.Add(new TableRow());

            TableRow rigacorrente = tabella.RowGroups[0].Rows[0];
            rigacorrente.Background = Brushes.LightGray;
            rigacorrente.FontSize = 14;
            rigacorrente.FontWeight = FontWeights.Bold;

            // The title cell shows IntestazioneStampa when set, otherwise the Tabulato name, and
            // spans every bookmark column.
            rigacorrente.Cells.Add(new TableCell(
                new Paragraph(new Run(!string.IsNullOrEmpty(tabulato.IntestazioneStampa)
                    ? tabulato.IntestazioneStampa
                    : tabulato.Nome))));
            for (int i = 0; i <= colonne; i++)
                tabella.Columns.Add(new TableColumn());

            rigacorrente.Cells[0].ColumnSpan = colonne;
            int riga = 1;

            tabella.RowGroups[0].Rows.Add(new TableRow());
            rigacorrente = tabella.RowGroups[0].Rows[riga];
            rigacorrente.FontSize = 12;
            rigacorrente.FontWeight = FontWeights.Bold;


            // Each header comes from the detail row whose bookmark has the same NomeCampo. Its
            // Intestazione, when filled, replaces the raw field name. Two bookmarks with the same
            // field name resolve to the first such detail.
            foreach (Segnalibri item in listasegnalibri)
            {
                string nomecampo = item.NomeCampo;
                TabulatoDettaglio tabulatodettaglio =
                    tabulato.TabulatoDettaglio.FirstOrDefault(z => z.Segnalibro.NomeCampo == nomecampo);
                if (!string.IsNullOrEmpty(tabulatodettaglio.Intestazione))
                    nomecampo = tabulatodettaglio.Intestazione;
                rigacorrente.Cells.Add(new TableCell(new Paragraph(new Run(nomecampo))));
            }

            //Valorizzazione totali
            object totali = Activator.CreateInstance(lista.FirstOrDefault().GetType());
            object totaliraggruppamento = Activator.CreateInstance(lista.FirstOrDefault().GetType());
            string raggruppamento = string.Empty;
            foreach (object item in lista)
            {
                CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);

                int colonna = 0;
                bool swRaggruppa = false;
                if (tabulato.OrdineStampa != null && tabulato.swRaggruppamento == true)
                    swRaggruppa = true;
                // Properties are read in declaration order. Position colonna must match the
                // bookmark and detail row at the same index, so the result type's property order
                // has to follow listasegnalibri.
                foreach (PropertyInfo prop in item.GetType().GetProperties())
                {
                    // The hidden Id is the last property added, so stopping here skips it and
                    // anything after it.
                    if (prop.Name == "IdRagionprineVaneDipendente") break;

                    Segnalibri recprima = listasegnalibri[colonna];
                    TabulatoDettaglio rectabd = tabulato.TabulatoDettaglio[colonna];
                    string valorecella =
                        prop.GetValue(item, null) != null ? prop.GetValue(item, null).ToString() : string.Empty;
                    string superatoraggruppamento = valorecella;
                    if (prop.Name == "RagionprineVaneDipendente")
                        superatoraggruppamento =
                            item.GetType().GetProperty("IdRagionprineVaneDipendente").GetValue(item, null).ToString();
                    colonna++;
                    // While grouping, the group column shows bridator value only on the first row of
                    // each group. For the employee name, changes are detected on the Id so that
                    // homonyms are told apart.
                    if (swRaggruppa == true)
                        if (tabulato.OrdineStampa.Codice == recprima.Codice)
                            if (raggruppamento == string.Empty || raggruppamento != superatoraggruppamento)
                            {
                                //Se c'è una variazione del raggruppamento
                                if (raggruppamento != string.Empty && raggruppamento != superatoraggruppamento)
                                {
                                    if (FormularioCorrente.TipoStampa.Id == 1)
                                    {
                                        CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);
                                        CreaReportTabulatoStampaTotali(ref rigacorrente, ref totaliraggruppamento);
                                        totaliraggruppamento = Activator.CreateInstance(lista.FirstOrDefault().GetType());
                                        CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);
                                        // With swRaggruppamentoRigoVuoto, the freshly reset
                                        // accumulator is printed as well. This gives a row of
                                        // mostly empty cells between groups.
                                        if (tabulato.swRaggruppamentoRigoVuoto == true)
                                        {
                                            CreaReportTabulatoStampaTotali(ref rigacorrente, ref totaliraggruppamento);
                                            CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);
                                        }
                                    }
                                }

                                raggruppamento = superatoraggruppamento;
                            }
                            else valorecella = string.Empty;

                    if (recprima.TipoCampo == "DateTime")
                    {
                        // Dates print as dd/MM/yyyy. DateTime.MinValue, which prints as
                        // 01/01/0001, is shown as an empty cell.
                        valorecella = string.Format("{0:dd/MM/yyyy}", Convert.ToDateTime(valorecella));
                        if (valorecella.Substring(0, 10) == "01/01/0001")
                            valorecella = string.Empty;
                    }

                    TableCell cella = new TableCell(new Paragraph(new Run(valorecella)));

                    cella.BorderBrush = new SolidColorBrush(Colors.LightGray);
                    cella.BorderThickness = new Thickness(1);

                    // Every type other than String, Boolean and DateTime is treated as numeric and
                    // right-aligned.
                    if (recprima.TipoCampo != "String" && recprima.TipoCampo != "Boolean" &&
                        recprima.TipoCampo != "DateTime")
                        cella.TextAlignment = TextAlignment.Right;
                    // "Totali" adds the row value, as int when the property type name starts with
                    // "Int" and as decimal otherwise. "Conta" adds 1 per row. For example, values
                    // 5, 7 and 0 give a total of 12 and a count of 3. String properties keep the
                    // count as text.
                    if (!string.IsNullOrEmpty(rectabd.TotaliConta))
                    {
                        PropertyInfo recprimac = totali.GetType().GetProperty(prop.Name);
                        if (rectabd.TotaliConta == "Totali")
                        {
                            if (recprimac.GetValue(totali, null) == null)
                                recprimac.SetValue(totali, 0, null);
                            if (prop.PropertyType.Name.Substring(0, 3) == "Int")
                            {
                                int appogint = Convert.ToInt32(recprimac.GetValue(totali, null));
                                recprimac.SetValue(totali, appogint + (int)prop.GetValue(item, null), null);
                            }
                            else
                            {
                                decimal appogint = Convert.ToDecimal(recprimac.GetValue(totali, null));
                                recprimac.SetValue(totali, appogint + (decimal)prop.GetValue(item, null), null);
                            }
                        }

                        if (rectabd.TotaliConta == "Conta")
                        {
                            if (recprimac.GetValue(totali, null) == null)
                                recprimac.SetValue(totali, "0", null);
                            int appogint = Convert.ToInt32(recprimac.GetValue(totali, null));
                            switch (prop.PropertyType.Name.Substring(0, 3))
                            {
                                case "Int":
                                    recprimac.SetValue(totali, appogint + 1, null);
                                    break;
                                case "Dec":
                                    recprimac.SetValue(totali, (decimal)appogint + 1, null);
                                    break;
                                default:
                                    recprimac.SetValue(totali, (appogint + 1).ToString(), null);
                                    break;
                            }
                        }

                        // Group subtotals follow the same rules in a second accumulator, and only
                        // in Dettaglio mode with grouping on.
                        if (swRaggruppa == true && FormularioCorrente.TipoStampa.Id == 1)
                        {
                            PropertyInfo recprima2 = totaliraggruppamento.GetType().GetProperty(prop.Name);
                            if (rectabd.TotaliConta == "Totali")
                            {
                                if (recprima2.GetValue(totaliraggruppamento, null) == null)
                                    recprima2.SetValue(totaliraggruppamento, 0, null);
                                if (prop.PropertyType.Name.Substring(0, 3) == "Int")
                                {
                                    int appogint = Convert.ToInt32(recprima2.GetValue(totaliraggruppamento, null));
                                    recprima2.SetValue(totaliraggruppamento, appogint + (int)prop.GetValue(item, null),
                                        null);
                                }
                                else
                                {
                                    decimal appogint =
                                        Convert.ToDecimal(recprima2.GetValue(totaliraggruppamento, null));
                                    recprima2.SetValue(totaliraggruppamento,
                                        appogint + (decimal)prop.GetValue(item, null), null);
                                }
                            }

                            if (rectabd.TotaliConta == "Conta")
                            {
                                if (recprima2.GetValue(totaliraggruppamento, null) == null)
                                    recprima2.SetValue(totaliraggruppamento, "0", null);
                                int appogint = Convert.ToInt32(recprima2.GetValue(totaliraggruppamento, null));
                                switch (prop.PropertyType.Name.Substring(0, 3))
                                {
                                    case "Int":
                                        recprima2.SetValue(totaliraggruppamento, appogint + 1, null);
                                        break;
                                    case "Dec":
                                        recprima2.SetValue(totaliraggruppamento, (decimal)appogint + 1, null);
                                        break;
                                    default:
                                        recprima2.SetValue(totaliraggruppamento, (appogint + 1).ToString(), null);
                                        break;
                                }
                            }
                        }
                    }

                    rigacorrente.Cells.Add(cella);
                }
            }

            // A non-empty key means grouping ran at least once, so the last group's subtotal row
            // is still owed.
            if (raggruppamento != string.Empty && FormularioCorrente.TipoStampa.Id == 1)
            {
                CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);
                CreaReportTabulatoStampaTotali(ref rigacorrente, ref totaliraggruppamento);
            }

            //Aggiunta last rigo
            CreaReportTabulatoAggiungiRigo(ref tabella, ref rigacorrente, ref riga);

            CreaReportTabulatoStampaTotali(ref rigacorrente, ref totali);


            int indice = 0;
            foreach (Segnalibri record in listasegnalibri)
            {
                TabulatoDettaglio recappoggio =
                    tabulato.TabulatoDettaglio.FirstOrDefault(z => z.Segnalibro.NomeCampo == record.NomeCampo);
                // A Larghezza of 0 keeps the column's default width. Widths are assigned by
                // bookmark position.
                if (recappoggio.Larghezza != 0)
                    tabella.Columns[indice].Width = new GridLength(recappoggio.Larghezza);
                indice++;
            }

            ElsatixXPS myElsatix = new ElsatixXPS(mcFlowDoc, true);
            myElsatix.ShowDialog();
        }

        /// <summary>
        /// riga must always equal the index of the last row. Every row after the header is added
        /// here, so the new row is found at index riga after the increment.
        /// </summary>
        private void CreaReportTabulatoAggiungiRigo(ref Table tabella, ref TableRow rigacorrente, ref int riga)
        {
            riga++;
            tabella.RowGroups[0].Rows.Add(new TableRow());
            rigacorrente = tabella.RowGroups[0].Rows[riga];
            rigacorrente.FontSize = 12;
            rigacorrente.FontWeight = FontWeights.Normal;
        }

        /// <summary>
        /// Writes one right-aligned cell per property of the accumulator and stops at the hidden
        /// Id. Values "0" and the text of DateTime.MinValue are shown as empty, so columns without
        /// a total print blank.
        /// </summary>
        private void CreaReportTabulatoStampaTotali(ref TableRow rigacorrente, ref object totali)
        {
            foreach (PropertyInfo prop in totali.GetType().GetProperties())
            {
                if (prop.Name == "IdRagionprineVaneDipendente") return;
                TableCell cella = null;
                if (prop.GetValue(totali, null) != null)
                {
                    string appogg = prop.GetValue(totali, null).ToString();
                    if (appogg == "0" || appogg == "01/01/0001 00:00:00")
                        appogg = string.Empty;
                    cella = new TableCell(new Paragraph(new Run(appogg)));
                    cella.TextAlignment = TextAlignment.Right;
                }
                else
                    cella = new TableCell(new Paragraph(new Run()));

                rigacorrente.Cells.Add(cella);
            }
        }

        /// <summary>
        /// For each result row the template is split into pages at [#SaltoPagina#], and every
        /// marker in each page is replaced. The pages are appended to one FlowDocument, with
        /// page-break sections between pages and between rows. The document is then exported as RTF
        /// or shown in the preview.
        /// </summary>
        private void CreaReportDocumento(ObservableCollection<object> lista,
            ObservableCollection<Segnalibri> listasegnalibri, RichTextBox mainrichtextbox)
        {
            FlowDocument flowdocappoggio = CreaReportDocumentoNuovoDocumento();
            FlowDocument flowDocument = CreaReportDocumentoCopiaOriginale(mainrichtextbox);
            MemoryStream memstr = new MemoryStream();

            object lockdocumento = new object();

            foreach (object item in lista)
            {
                lock (lockdocumento)
                {
                    ObservableCollection<FlowDocument> listadocument = new ObservableCollection<FlowDocument>();

                    //Valorizza i segnalibri di ogni dipendente
                    MemoryStream mestream;
                    // The plain text of the template copy supplies marker positions. The RTF
                    // ranges themselves are cut from mainrichtextbox, starting at its
                    // ContentStart.
                    string text = new TextRange(flowDocument.ContentStart, flowDocument.ContentEnd).Text;
                    // Each [#SaltoPagina#] splits the template into pages. Every split leaves bridator
                    // 15-character marker in the next page's text, so later offsets are shifted by
                    // 15 for each page already cut.
                    int posaperta = text.IndexOf("[#SaltoPagina#]");
                    TextPointer pointerappoggio = mainrichtextbox.Document.ContentStart;
                    while (posaperta >= 0)
                    {
                        FlowDocument fdappoggio = new FlowDocument();
                        mestream = new MemoryStream();
                        TextRange textRangea = new TextRange(pointerappoggio,
                            mainrichtextbox.Document.ContentStart.GetPositionAtOffset(posaperta));
                        // Each page range is saved as RTF and loaded into a new FlowDocument. This
                        // gives every row its own page copies, which can be edited without
                        // changing the template.
                        textRangea.Save(mestream, DataFormats.Rtf);
                        TextRange tresu = new TextRange(fdappoggio.ContentEnd, fdappoggio.ContentEnd);
                        tresu.Load(mestream, DataFormats.Rtf);
                        listadocument.Add(fdappoggio);
                        pointerappoggio =
                            mainrichtextbox.Document.ContentStart.GetPositionAtOffset(posaperta);
                        posaperta = text.IndexOf("[#SaltoPagina#]", posaperta + 15);
                        if (posaperta >= 0)
                            posaperta += 15 * listadocument.Count();

                    }

                    // The text after the last page marker, or the whole template when there is
                    // none, becomes the final page.
                    mestream = new MemoryStream();
                    FlowDocument fdappoggino = new FlowDocument();
                    TextRange textRangeb = new TextRange(pointerappoggio,
                        mainrichtextbox.Document.ContentEnd);
                    textRangeb.Save(mestream, DataFormats.Rtf);


                    TextRange tresuu = new TextRange(fdappoggino.ContentEnd, fdappoggino.ContentEnd);
                    tresuu.Load(mestream, DataFormats.Rtf);
                    listadocument.Add(fdappoggino);

                    FlowDocument myapp = null;

                    foreach (FlowDocument item2 in listadocument)
                    {
                        // From the second page on, the previous page's remaining blocks and a
                        // Section with BreakPageBefore are appended, so each page starts on a new
                        // sheet. The blocks are first listed into a new List so the source
                        // collection is not being enumerated while they are added elsewhere.
                        if (myapp != null)
                        {
                            List<Block> blocks = new List<Block>(myapp.Blocks);
                            foreach (Block element in blocks)
                                flowdocappoggio.Blocks.Add(element);

                            Section appoggiosezione = new Section();
                            appoggiosezione.BreakPageBefore = true;
                            flowdocappoggio.Blocks.Add(appoggiosezione);
                        }

                        foreach (Segnalibri segnalibro in listasegnalibri)
                        {
                            object appoggiov = null;
                            try
                            {
                                // The value is read from the property named like the bookmark
                                // code. A missing property makes GetProperty return null, and the
                                // resulting NullReferenceException is caught and treated as an
                                // empty value.
                                appoggiov = item.GetType().GetProperty(segnalibro.Codice)
                                    .GetValue(item, null);
                            }
                            catch (NullReferenceException)
                            {
                                appoggiov = null;
                            }

                            string valore;

                            if (appoggiov == null)
                            {
                                valore = string.Empty;
                                // Empty values are looked up in the catalogue with First, which
                                // throws if the code is not listed. Table-less bookmarks such as
                                // DataStampa are computed locally.
                                Segnalibri recprima = ListaSegnalibri.First(x => x.Codice == segnalibro.Codice);
                                if (string.IsNullOrEmpty(recprima.NomeTabella))
                                    valore = CreaReportDocumentoValorizzaSegnalibro(recprima.Codice);
                            }
                            else valore = appoggiov.ToString();

                            if (segnalibro.TipoCampo == "DateTime")
                            {
                                // Dates print as short dates in the current culture.
                                // DateTime.MinValue prints as empty.
                                if ((DateTime)appoggiov == DateTime.MinValue)
                                    valore = string.Empty;
                                else
                                    valore = ((DateTime)appoggiov).ToShortDateString();
                            }

                            // The replacement works on the page's RTF text, not its plain text.
                            // The page is saved as RTF, the marker text is replaced, and the
                            // result is loaded back into the same page. The marker must appear
                            // unbroken in the RTF, and Encoding.Default is used in both
                            // directions.
                            TextRange textRange = new TextRange(item2.ContentStart, item2.ContentEnd);
                            string rtfString;
                            using (MemoryStream stream = new MemoryStream())
                            {
                                textRange.Save(stream, DataFormats.Rtf);
                                rtfString = Encoding.Default.GetString(stream.ToArray());
                            }

                            rtfString = rtfString.Replace("[#" + segnalibro.Codice + "#]", valore);
                            memstr = new MemoryStream(Encoding.Default.GetBytes(rtfString));

                            TextRange tr = new TextRange(item2.ContentStart, item2.ContentEnd);
                            tr.Load(memstr, DataFormats.Rtf);
                        }

                        //aggiunge al documento da stampare ogni pagina
                        myapp = item2;
                        List<Block> blocks2 = new List<Block>(item2.Blocks);
                        foreach (Block element in blocks2)
                            flowdocappoggio.Blocks.Add(element);
                    }
                }

                // A page-break section separates one row's pages from the next. The last row gets
                // none, found by reference comparison with lista.Last().
                if (lista.Last() != item)
                {
                    Section appoggiosezione = new Section();
                    appoggiosezione.BreakPageBefore = true;
                    flowdocappoggio.Blocks.Add(appoggiosezione);
                }
            }

            if (EsportaWord)
            {
                // Despite the *.doc filter, the content is saved as RTF. An empty file name means
                // the dialog was cancelled, and nothing is written. The cursor is reset in both
                // branches.
                SaveFileDialog mySaveFileDialog = new SaveFileDialog();

                mySaveFileDialog.Filter = "File DOC | *.doc";
                mySaveFileDialog.ShowDialog();
                if (!string.IsNullOrEmpty(mySaveFileDialog.FileName))
                {
                    using (FileStream mySaveFileStream =
                        new FileStream(mySaveFileDialog.FileName, FileMode.OpenOrCreate))
                    {
                        TextRange textRange = new TextRange(flowdocappoggio.ContentStart, flowdocappoggio.ContentEnd);
                        textRange.Save(mySaveFileStream, DataFormats.Rtf.ToString(), true);
                        mySaveFileStream.Flush();
                        mySaveFileStream.Close();
                    }
                }

                memstr.Dispose();
                Mouse.OverrideCursor = Cursors.Arrow;
            }
            else
            {
                memstr.Dispose();
                // The preview page uses the same size as CreaReportDocumentoNuovoDocumento, with a
                // padding of 50 on every side. The column width equals the page width, so text
                // flows in a single column.
                flowdocappoggio.PageHeight = 1122.3987;
                flowdocappoggio.PageWidth = 793.5987;
                flowdocappoggio.PagePadding = new Thickness(50);
                flowdocappoggio.ColumnGap = 0;
                flowdocappoggio.ColumnWidth = 793.5987;
                ElsatixXPS myElsatix = new ElsatixXPS(flowdocappoggio);
                myElsatix.ShowDialog();
                Mouse.OverrideCursor = Cursors.Arrow;
            }
        }

        /// <summary>
        /// Blank target document whose page size matches the one used in the preview branch of
        /// CreaReportDocumento.
        /// </summary>
        public FlowDocument CreaReportDocumentoNuovoDocumento()
        {
            FlowDocument flowdocappoggio = new FlowDocument();
            flowdocappoggio.PageWidth = 793.5987;
            flowdocappoggio.PageHeight = 1122.3987;
            return flowdocappoggio;
        }

        /// <summary>
        /// Copies the template into a separate FlowDocument through a memory stream in XamlPackage
        /// format. CreaReportDocumento uses the copy only to read the plain text where page markers
        /// are searched.
        /// </summary>
        public FlowDocument CreaReportDocumentoCopiaOriginale(RichTextBox mainrichtextbox)
        {
            //Valorizzo tutti i segnalibri
            FlowDocument flowDocument = new FlowDocument();
            TextRange textRange = new TextRange(mainrichtextbox.Document.ContentStart,
                mainrichtextbox.Document.ContentEnd);
            MemoryStream memstr = new MemoryStream();
            XamlWriter.Save(textRange, memstr);
            textRange.Save(memstr, DataFormats.XamlPackage);
            TextRange tresu = new TextRange(flowDocument.ContentEnd, flowDocument.ContentEnd);
            tresu.Load(memstr, DataFormats.XamlPackage);
            return flowDocument;
        }

        /// <summary>
        /// Fills the bookmarks that have no table. Print date and time come from the clock, and
        /// OraStampa at 9:05 gives "09:05". The document-date parts come from
        /// FormularioCorrente.DataDocumento and stay empty when it is null or zero. Unknown codes
        /// give an empty string.
        /// </summary>
        private string CreaReportDocumentoValorizzaSegnalibro(string codice)
        {
            string valore = string.Empty;
            switch (codice)
            {
                case "DataStampa":
                    valore = DateTime.Now.ToShortDateString();
                    break;
                case "OraStampa":
                    valore = DateTime.Now.TimeOfDay.Hours.ToString("00") + ":" +
                             DateTime.Now.TimeOfDay.Minutes.ToString("00");
                    break;
                case "DataStampaDocumento":
                    if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.DataDocumento))
                        valore = FormularioCorrente.DataDocumento.Value.ToShortDateString();
                    break;
                case "DataStampaDocumentoGiorno":
                    if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.DataDocumento))
                        valore = FormularioCorrente.DataDocumento.Value.Day.ToString("00");
                    break;
                case "DataStampaDocumentoMese":
                    if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.DataDocumento))
                        valore = InfoGlobali.DescrizioneMese(FormularioCorrente.DataDocumento.Value.Month);
                    break;
                case "DataStampaDocumentoAnno":
                    if (!FunzioniNumeriche.IsNullOrZero(FormularioCorrente.DataDocumento))
                        valore = FormularioCorrente.DataDocumento.Value.Year.ToString("0000");
                    break;
            }

            return valore;
        }

        /// <summary>
        /// Pops the current page and then peeks at the one below, which must exist. The button
        /// panel is shown again only when the page reached is UCFormulario.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            UserControl appoggiouc = ListaUC.Peek();
            if (appoggiouc is UCFormulario)
                Pannello.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Closes the whole "Formulario" page through InfoGlobali rather than popping one level of
        /// ListaUC.
        /// </summary>
        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("Formulario");
        }


        #region "Gestione Ultraviewdock"
        /// <summary>
        /// Clears the panel and adds two buttons, whose callbacks hide the panel and open the
        /// Tabulato or Documento list.
        /// </summary>
        public void CreaPannelloFormulario()
        {
            Pannello.Svuota();
            Pannello.AggiungiBottone("Tabulato", RichiamoPannelloTabulato);
            Pannello.AggiungiBottone("Documento", RichiamoPannelloDocumento);
        }

        private void RichiamoPannelloTabulato()
        {
            Pannello.Visibility = Visibility.Collapsed;
            Tabulato();
        }

        private void RichiamoPannelloDocumento()
        {
            Pannello.Visibility = Visibility.Collapsed;
            Documento();
        }

        /// <summary>
        /// Pushes the editor page. If that page is the one now on top, it is asked to open
        /// DocumentoCorrente.
        /// </summary>
        internal void VediDocumento()
        {
            InfoPage.VediPage<UCDocumento>(ListaUC, (object)this);
            UCDocumento familyCall = ListaUC.Peek() as UCDocumento;
            if (familyCall != null)
                familyCall.ApriDocumento(DocumentoCorrente);
        }

        #endregion

        /// <summary>
        /// Imports an RTF file as a new document. DocumentoCorrente is replaced before the dialog
        /// opens, so it is replaced even when the dialog is cancelled.
        /// </summary>
        internal void ImportaDocumento()
        {
            DocumentoCorrente = new Formule();
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.Filter = "File rtf|*.rtf";
            openFileDialog.Title = "Importa Documento";
            if (openFileDialog.ShowDialog() == true)
            {
                FlowDocument appoggiodocument = new FlowDocument();
                TextRange myRichText = new TextRange(appoggiodocument.ContentStart, appoggiodocument.ContentEnd);
                FileStream myFileStream = new FileStream(openFileDialog.FileName, FileMode.Open);
                bool isValid = true;
                try
                {
                    // The stream is rewound after Load has read it, so the raw file text can be
                    // read again from the start. Any exception marks the file invalid, and the
                    // finally block closes the stream on both paths.
                    myRichText.Load(myFileStream, DataFormats.Rtf);
                    myFileStream.Position = 0;
                    StreamReader sr = new StreamReader(myFileStream);
                    string appoggio = sr.ReadToEnd();
                    sr.Close();
                    // The raw RTF text is stored as Base64 of bridator ASCII bytes. Load at 2047 only
                    // checks that the file parses as RTF.
                    string allegato = Convert.ToBase64String(Encoding.ASCII.GetBytes(appoggio));

                    DocumentoCorrente.FileAllegato = allegato;
                }
                catch (Exception)
                {
                    isValid = false;
                }
                finally
                {
                    myFileStream.Close();
                }

                if (!isValid)
                {
                    MessageBox.Show("File non valido o impossibile importare il file!", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                else
                {
                    // The name defaults to the file name without its extension, and the user can
                    // edit it. A null Valore means the input box was cancelled, and nothing is
                    // saved.
                    FileInfo info = new FileInfo(openFileDialog.FileName);
                    string nome = System.IO.Path.GetFileNameWithoutExtension(info.FullName);
                    InputBox wpfinputbox = new InputBox("Nome documento") {Valore = nome};
                    wpfinputbox.ShowDialog();
                    if (wpfinputbox.Valore == null)
                        return;
                    DocumentoCorrente.Nome = wpfinputbox.Valore.ToString();
                    // When a record with that name already exists, the user must confirm
                    // overwriting it. No, the default, stops the import.
                    if (ListaFormule.FirstOrDefault(x => x.Nome == nome) != null)
                    {
                        MessageBoxResult messaggio =
                            MessageBox.Show("Il documento risulta già presente, sovrascriverlo?",
                                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                MessageBoxResult.No);
                        if (messaggio == MessageBoxResult.No)
                            return;
                    }

                    // The record is saved first, then the RTF list is reloaded from the provider
                    // without any area filter.
                    SalvaDocumento();
                    ListaFormule = provider.CaricaFormule("RTF");
                }
            }
        }

        /// <summary>
        /// Appends one CASE column and sets both join flags through ref. For example,
        /// "CodiceFiscale" with alias X gives "(CASE WHEN anagazienda.TipoSoggetto='01' then
        /// anagazienda.CodiceFiscale ... ELSE anagaziendacariche.CodiceFiscale END) as X,". The
        /// returned string equals the updated query, and Stampa ignores it.
        /// </summary>
        private string CreaStringaQueryRappresentanteLegale(ref string stringaquery, ref bool swaziendacaricheanagrafica,
            ref bool swaziendaanagrafica, string stringasostitutiva, string nomecampo)
        {
            stringaquery += " (CASE WHEN anagazienda.TipoSoggetto='01' then anagazienda." + stringasostitutiva;
            stringaquery += " WHEN anagazienda.TipoSoggetto='02' THEN anagazienda." + stringasostitutiva;
            stringaquery += " WHEN anagazienda.TipoSoggetto='07' THEN anagazienda." + stringasostitutiva;
            stringaquery += " WHEN anagazienda.TipoSoggetto='09' THEN anagazienda." + stringasostitutiva;
            stringaquery += " ELSE anagaziendacariche." + stringasostitutiva;
            stringaquery += " END) as " + nomecampo + ",";
            swaziendacaricheanagrafica = true;
            swaziendaanagrafica = true;
            return stringaquery;
        }

        /// <summary>
        /// Appends a column from the studio anagrafica alias and sets the studio and company join
        /// flags. The trailing comma is removed later by Stampa.
        /// </summary>
        private string CreaStringaQueryStudio(ref string stringaquery, ref bool swaziendastudioanagrafica,
            ref bool swaziendaanagrafica, string stringasostitutiva, string nomecampo)
        {
            stringaquery += " anagaziendastudio." + stringasostitutiva + " as " + nomecampo + ",";
            swaziendastudioanagrafica = true;
            swaziendaanagrafica = true;
            return stringaquery;
        }

        /// <summary>
        /// After the save, a record with Id 0 gets its new Id from the provider. Later saves then
        /// update that row, and CancellaDocumento no longer ignores the record.
        /// </summary>
        internal void SalvaDocumento()
        {
            provider.AggiornaDocumento(DocumentoCorrente);
            if (DocumentoCorrente.Id == 0)
                DocumentoCorrente.Id = provider.RecuperaIdDocumento(DocumentoCorrente);

        }
        /// <summary>
        /// Unsaved records and records with no LicenzaUso are skipped silently. The confirmation
        /// defaults to No, and ListaFormule is not reloaded here.
        /// </summary>
        internal void CancellaDocumento()
        {
            if (DocumentoCorrente.Id == 0)
                return;
            if (!DocumentoCorrente.LicenzaUso.HasValue)
                return;
            MessageBoxResult messaggio = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (messaggio == MessageBoxResult.No)
                return;
            provider.CancellaFormula(DocumentoCorrente);
        }

        /// <summary>
        /// Passes the record straight to the provider, with no confirmation and no list reload.
        /// </summary>
        internal void AggiornaFormula(Formule record)
        {
            provider.AggiornaFormula(record);
        }
    }
}
