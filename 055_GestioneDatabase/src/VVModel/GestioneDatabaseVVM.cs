/*
 * A WPF view model edits a catalogue of databases, tables, fields and field types through
 * GestioneDatabaseProvider, and builds code and scripts from that catalogue. It produces C# model
 * classes, Entity Framework Core entity, context and mapping files, and SQL Server creation
 * scripts. It can also compare the catalogue with a live database, and run an update script on
 * every customer database on the server. Properties raise PropertyChanged so bound controls
 * refresh. Page methods push user controls onto the shared ListaUC stack through InfoPage and pop
 * them on exit. State is shared between methods: DatabaseCorrente, TabellaCorrente, CampoCorrente
 * and the lists are read by many of them, so VediPageCampi has to load ListaCampi and
 * ListaTipiCampi before AggiungiCampi, CreaModel or CaricaDatiPerStampa use them. Every code
 * generator writes its text line by line into a MemoryStream through ScriviTesto, then sends the
 * result to the clipboard or to files.
 */
using Controlli.Command;
using GestioneDatabase.DataAccess;
using GestioneDatabase.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using Index = Microsoft.SqlServer.Management.Smo.Index;

namespace GestioneDatabase.VVModel
{
    /// <summary>
    /// One instance serves every catalogue page, because each page control receives this object
    /// from InfoPage.VediPage. The current-item properties set on one page are therefore what the
    /// next page works on.
    /// </summary>
    public class GestioneDatabaseVVM : INotifyPropertyChanged
    {
        #region proprietà

        #region Database

        /// <summary>
        /// The private setter raises PropertyChanged, so each reload from GetTabelleDB or
        /// VisualizzaTabelleCreaSQL gives the view a new collection. CreaSQL reads the Selezionato
        /// flags on these items, and DifferenzeControllo uses this list as the catalogue side of
        /// its comparison.
        /// </summary>
        public ObservableCollection<Model.TabelleDB> ListaTabelleDB
        {
            get { return listatabelledb; }
            private set
            {
                listatabelledb = value;
                OnPropertyChanged("ListaTabelleDB");
            }
        }
        /// <summary>
        /// Starts as an empty string, not null, so the provider always receives a string. Setting
        /// it does not reload anything; GetTabelleDB has to be called after it changes.
        /// </summary>
        public string FiltroTabella
        {
            get { return filtrotabella; }
            set
            {
                filtrotabella = value;
                OnPropertyChanged("FiltroTabella");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The name passed must match the property name exactly, or bindings on that property are
        /// not refreshed. When nothing is subscribed, nothing is raised.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Loaded once in the constructor and never reloaded. It has no change notification, so it
        /// is the lookup source AggiungiTabelleDB searches by Id.
        /// </summary>
        public ObservableCollection<DBase> ListaDbase { get; private set; }
        /// <summary>
        /// Several methods treat an Id of 0 as "no database chosen". The Controllo command is
        /// disabled when Descrizione is "Tutti".
        /// </summary>
        public DBase DatabaseCorrente
        {
            get { return databaseCorrente; }
            set
            {
                databaseCorrente = value;
                OnPropertyChanged("DatabaseCorrente");
            }
        }
        /// <summary>
        /// In DifferenzeControllo a non-empty value chooses the server database by name instead of
        /// DatabaseCorrente. EseguiAggiornaDatabases overwrites it with each database it processes,
        /// so afterwards it holds the name of the last database the loop reached.
        /// </summary>
        public string FiltroDbase
        {
            get { return filtrodbase; }
            set
            {
                filtrodbase = value;
                OnPropertyChanged("FiltroDbase");
            }
        }
        #endregion

        #region Campi

        /// <summary>
        /// Holds the fields of TabellaCorrente as loaded by VediPageCampi or GetCampiFiltrati.
        /// CreaModel, UltimoProg and CaricaDatiPerStampa all read this list rather than asking the
        /// provider again.
        /// </summary>
        public ObservableCollection<Model.Campi> ListaCampi
        {
            get { return listacampi; }
            private set
            {
                listacampi = value;
                OnPropertyChanged("ListaCampi");
            }
        }
        /// <summary>
        /// AggiungiCampi looks up type Id 2 here, and CaricaDatiPerStampa looks up every field's
        /// type here with First. A field whose type is missing from this list therefore makes
        /// printing throw.
        /// </summary>
        public ObservableCollection<TipiCampi> ListaTipiCampi
        {
            get { return listatipicampi; }
            private set
            {
                listatipicampi = value;
                OnPropertyChanged("ListaTipiCampi");
            }
        }
        public string FiltroCampi
        {
            get { return filtrocampi; }
            set
            {
                filtrocampi = value;
                OnPropertyChanged("FiltroCampi");
            }
        }
        /// <summary>
        /// The field being edited, added or duplicated. DuplicaCampi replaces it with a copy after
        /// each save.
        /// </summary>
        public Model.Campi CampoCorrente
        {
            get { return campocorrente; }
            set
            {
                campocorrente = value;
                OnPropertyChanged("CampoCorrente");
            }
        }
        /// <summary>
        /// Unlike most list properties here, the setter is public. GetTabelleFK fills it with every
        /// table, with no database or text filter applied.
        /// </summary>
        public ObservableCollection<TabelleDB> ListaTabelleFk
        {
            get
            {
                return listatabellefk;
            }
            set
            {
                listatabellefk = value;
                OnPropertyChanged("ListaTabelleFk");
            }
        }
        /// <summary>
        /// Serves two roles: GetCampiFK fills it with the fields of the table picked for a foreign
        /// key, and CreaSQL reuses it as scratch space. After a script run it holds the fields of
        /// the last selected table.
        /// </summary>
        public ObservableCollection<Campi> ListaCampiTabella
        {
            get
            {
                return listacampitabella;
            }
            set
            {
                listacampitabella = value;
                OnPropertyChanged("ListaCampiTabella");
            }
        }
        #endregion

        #region Tipi Campi
        public TipiCampi TipoCampoCorrente
        {
            get
            {
                return tipocampocorrente;
            }
            set
            {
                tipocampocorrente = value;
                OnPropertyChanged("TipoCampoCorrente");
            }
        }
        #endregion

        #region Crea Table e Script
        /// <summary>
        /// Output folder for CreaSQL. The file name is appended with plain concatenation, so the
        /// value must end in a separator: "scripts\" plus "Vendite" plus ".sql" gives
        /// "scripts\Vendite.sql", while "scripts" would give "scriptsVendite.sql".
        /// </summary>
        private string percorsocopie = "";
        public string PercorsoCopie
        {
            get { return percorsocopie; }
            set
            {
                percorsocopie = value;
                OnPropertyChanged("PercorsoCopie");
            }
        }
        #endregion

        #region Controllo
        /// <summary>
        /// Created in the constructor. Its can-execute test is CanVediPageControllo, which reads
        /// DatabaseCorrente.Descrizione.
        /// </summary>
        public DelegateCommand ControlloGestioneDatabaseCommand { get; private set; }
        public ObservableCollection<DifferenzeControlli> ListaDifferenze
        {
            get
            {
                return listadifferenze;
            }
            private set
            {
                listadifferenze = value;
                OnPropertyChanged("ListaDifferenze");
            }
        }
        /// <summary>
        /// An auto-property with no change notification, so a binding sees whichever instance is
        /// present when it evaluates. CaricaDatiPerStampa replaces it with a new collection on each
        /// call.
        /// </summary>
        public ObservableCollection<TabellaPerStampa> ListaPerStampa { get; set; }
        /// <summary>
        /// Filled by UtilizzoFK from the provider just before WPFElencoFK opens, which receives
        /// this view model.
        /// </summary>
        public string ElencoTabelleFK { get; set; }
        #endregion
        #endregion
        #region variabili globali
        /// <summary>
        /// Navigation stack passed to every InfoPage.VediPage and EsciPage call. Nothing in this
        /// class assigns it, so it must be set before the first page method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Every read and write of the catalogue goes through this object. The view model keeps no
        /// cache apart from the lists it exposes.
        /// </summary>
        private GestioneDatabaseProvider provider;
        private ObservableCollection<TabelleDB> listatabelledb;
        private DBase databaseCorrente;
        private string filtrotabella = "";
        private string filtrodbase;
        private ObservableCollection<Campi> listacampi;
        private ObservableCollection<TipiCampi> listatipicampi;
        private string filtrocampi = "";
        private Campi campocorrente;
        private ObservableCollection<TabelleDB> listatabellefk;
        private ObservableCollection<Campi> listacampitabella;
        private TipiCampi tipocampocorrente;
        private ObservableCollection<DifferenzeControlli> listadifferenze;
        #endregion

        #region costruttori

        /// <summary>
        /// Loads every table through the overload with no arguments, plus the database list.
        /// DatabaseCorrente starts as a new DBase rather than null, so property reads such as Id
        /// and Descrizione in the other methods have an object to work on.
        /// </summary>
        public GestioneDatabaseVVM(GestioneDatabaseProvider provider)
        {
            this.provider = provider;
            ListaTabelleDB = this.provider.GetTabelleDB();
            ListaDbase = this.provider.GetDBase();
            DatabaseCorrente = new DBase();
            ControlloGestioneDatabaseCommand = new DelegateCommand((o) => VediPageControllo(), (o) => CanVediPageControllo());
        }

        #endregion

        #region metodi

        /// <summary>
        /// Reloads the table list for the chosen database and the text in FiltroTabella. The whole
        /// collection is replaced, not updated in place.
        /// </summary>
        internal void GetTabelleDB()
        {
            ListaTabelleDB = provider.GetTabelleDB(DatabaseCorrente, FiltroTabella);
        }

        #region TabelleDB
        /// <summary>
        /// The table that every field, model and SQL operation refers to. CreaModelCore moves it
        /// through each table it generates and then puts the original back.
        /// </summary>
        public TabelleDB TabellaCorrente { get; set; }
        public void VediPageGestioneTabelleDB()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseTabelleDB>(this.ListaUC, this);
        }
        /// <summary>
        /// The list is reloaded before the page is popped, so the table page shows what the
        /// provider now holds. That includes the effect of a save or delete made on the editing
        /// page.
        /// </summary>
        public void EsciPageGestioneTabelleDB()
        {
            GetTabelleDB();
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        /// <summary>
        /// The new table goes into the visible list before it is ever saved. With no database
        /// chosen, it is given the database with Id 3 from ListaDbase; First throws
        /// InvalidOperationException if that Id is absent.
        /// </summary>
        public void AggiungiTabelleDB()
        {
            TabellaCorrente = new TabelleDB();
            if (DatabaseCorrente.Id != 0)
                TabellaCorrente.DataBase = this.ListaDbase.FirstOrDefault(x => x.Id == DatabaseCorrente.Id);
            else
                TabellaCorrente.DataBase = this.ListaDbase.First(x => x.Id == 3);
            ListaTabelleDB.Add(TabellaCorrente);
            VediPageGestioneTabelleDB();
        }
        public void AggiornaTabelleDB()
        {
            // A table whose database Id is 0 is not saved; a message is shown instead, and the
            // page stays open.
            if (TabellaCorrente.DataBase.Id == 0)
            {
                MessageBox.Show("Selezionare un database valido");
                return;
            }
            provider.AggiornaTabelleDB(TabellaCorrente);
        }
        /// <summary>
        /// After the delete, EsciPageGestioneTabelleDB reloads the list, so the removed table
        /// disappears, and then returns to the previous page.
        /// </summary>
        public void CancellaTabelleDB()
        {
            provider.CancellaTabelleDB(TabellaCorrente);
            EsciPageGestioneTabelleDB();
        }

        #endregion

        #region Campi
        /// <summary>
        /// Both lists are loaded before the page is pushed, because the field page, AggiungiCampi
        /// and the code generators read them without loading them again.
        /// </summary>
        internal void VediPageCampi()
        {
            ListaCampi = provider.GetCampi(TabellaCorrente);
            ListaTipiCampi = provider.GetTipiCampi();
            Libreria.InfoPage.VediPage<UCGestioneDatabaseCampi>(this.ListaUC, this);
        }
        public void EsciPageCampi()
        {
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        /// <summary>
        /// Builds a new field with defaults for the current table. It allows null, is neither key
        /// nor identity, and has type Id 2, whose text comes from ListaTipiCampi; FirstOrDefault
        /// yields null there and .Tipo then throws if type 2 is missing. The field is not put into
        /// ListaCampi here; DuplicaCampi adds it once saved, and EsciPageGestioneCampi reloads the
        /// list.
        /// </summary>
        public void AggiungiCampi()
        {
            CampoCorrente = new Campi();
            CampoCorrente.IdTabella = TabellaCorrente.Id;
            CampoCorrente.DescrizTabella = TabellaCorrente.Nome;
            CampoCorrente.IdTipiCampi = 2;
            CampoCorrente.DescrizTipiCampi = ListaTipiCampi.FirstOrDefault(x => x.Id == 2).Tipo;
            CampoCorrente.Isnull = true;
            CampoCorrente.PK = false;
            CampoCorrente.Auto = false;
            CampoCorrente.RiempiConZeri = false;
            CampoCorrente.ToUpper = false;
            // Progressivo is one more than the highest in ListaCampi. Existing values 1, 2 and 5
            // give 6, and a table with no fields gives 0 + 1 = 1.
            CampoCorrente.Progressivo = (short)(UltimoProg(TabellaCorrente.Id) + 1);
            VediPageGestioneCampi();
        }
        /// <summary>
        /// Returns the highest Progressivo among the loaded fields of the given table. First throws
        /// on an empty sequence and Where throws on a null ListaCampi; the catch turns both into 0.
        /// </summary>
        private short UltimoProg(int idTabella)
        {
            short valore;
            try
            {
                valore = ListaCampi.Where(z => z.IdTabella == idTabella).OrderByDescending(x => x.Progressivo).First().Progressivo;
            }
            catch (Exception)
            {
                valore = 0;
            }
            return valore;
        }
        public void VediPageGestioneCampi()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseGestioneCampi>(this.ListaUC, this);
        }
        /// <summary>
        /// Reloads the current table's fields, narrowed by FiltroCampi, replacing the whole
        /// collection.
        /// </summary>
        public void GetCampiFiltrati()
        {
            ListaCampi = provider.GetCampiFiltrati(TabellaCorrente, FiltroCampi);
        }
        /// <summary>
        /// Saves CampoCorrente only. ListaCampi is not touched, so a new field appears in the list
        /// only after a reload or through DuplicaCampi.
        /// </summary>
        internal void AggiornaCampi()
        {
            provider.AggiornaCampi(CampoCorrente);
        }
        internal void DuplicaCampi()
        {
            bool aggiungi = false;
            // The Id is checked before saving, because the save is expected to give the new record
            // bridator Id.
            if (CampoCorrente.Id == 0)
                aggiungi = true;
            // The save happens before the copy is made, so the copy starts from the stored values.
            provider.AggiornaCampi(CampoCorrente);
            if (aggiungi)
                ListaCampi.Add(this.CampoCorrente);
            Campi nuovocampo = new Campi();
            nuovocampo = CampoCorrente.Clone() as Campi;
            nuovocampo.Id = 0;
            // The copy is a new record: Id 0 makes the next save an insert. Its Progressivo comes
            // from the provider for the table, not from ListaCampi.
            nuovocampo.Progressivo = provider.GetUltimoProgressivo(TabellaCorrente.Id);
            CampoCorrente = nuovocampo;
        }
        /// <summary>
        /// Only a field marked as primary key is looked up; a null or false PK returns at once.
        /// </summary>
        internal void UtilizzoFK()
        {
            if (CampoCorrente.PK == null || CampoCorrente.PK == false)
                return;
            // The lookup key has the form field.table. For example, field "Id" in table "Clienti"
            // gives "Id.Clienti", the same column-dot-table form that FK values take elsewhere in
            // this class.
            string campo = CampoCorrente.Nome + "." + TabellaCorrente.Nome;
            ElencoTabelleFK = provider.LeggiUtilizzoFK(campo);
            // ShowDialog blocks until the list window closes; the window reads ElencoTabelleFK
            // through this view model.
            WPFElencoFK finestra = new WPFElencoFK(this);
            finestra.ShowDialog();
        }
        /// <summary>
        /// Deletes through the provider only; the caller is left to refresh ListaCampi.
        /// CancellaCampo below also removes the item from the list.
        /// </summary>
        internal void CancellaCampi()
        {
            provider.CancellaCampi(CampoCorrente);
        }
        internal void CancellaCampo()
        {
            provider.CancellaCampi(CampoCorrente);
            ListaCampi.Remove(CampoCorrente);
        }
        /// <summary>
        /// Reloads with the current filter before popping, so edits made on the field editor show
        /// in the list.
        /// </summary>
        public void EsciPageGestioneCampi()
        {
            GetCampiFiltrati();
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        /// <summary>
        /// Loads the fields of the table chosen as a foreign key target, for the field picker.
        /// </summary>
        internal void GetCampiFK(TabelleDB tabella)
        {
            ListaCampiTabella = provider.GetCampi(tabella);
        }
        internal void GetTabelleFK()
        {
            ListaTabelleFk = provider.GetTabelleDB();
        }

        /// <summary>
        /// Asks for a generator mode in an input box; the answer is upper-cased, so "c" counts as
        /// "C". F, T and B go to CreaModelCore, which writes files. C, R and P build one class for
        /// TabellaCorrente from ListaCampi and place it on the clipboard. C writes backing fields,
        /// validation attributes and an IDataErrorInfo block, R writes backing fields without them,
        /// and P writes only auto-properties.
        /// </summary>
        internal void CreaModel()
        {
            string scelta = "C";
            Controlli.InputBox wpf = new Controlli.InputBox("Imposta il tipo: 'C' completo, 'R' ridotto, 'P' solo public, 'F' model core, 'T' core completo,, 'B' blazor booking");
            wpf.Valore = "C";
            wpf.ShowDialog();
            scelta = wpf.Valore.ToString().ToUpper();
            if (scelta == "F" || scelta == "T" || scelta == "B")
            {
                CreaModelCore(scelta);
                return;
            }
            MemoryStream writer = new MemoryStream();
            string nomeclasse = TabellaCorrente.Nome.Trim();
            // The class name is the trimmed table name with only its first letter upper-case:
            // "CLIENTI" becomes "Clienti". A blank name makes the index throw
            // IndexOutOfRangeException.
            nomeclasse = char.ToUpper(nomeclasse[0]) + nomeclasse.Substring(1, nomeclasse.Length - 1).ToLower();
            ScriviTesto(writer, "#region Model di " + nomeclasse);
            switch (scelta)
            {
                case "C":
                    ScriviTesto(writer, "public class " + nomeclasse + " : ZENRELORModel, IDataErrorInfo");
                    break;
                case "R":
                    ScriviTesto(writer, "public class " + nomeclasse + " : ZENRELORModel");
                    break;
                case "P":
                    ScriviTesto(writer, "public class " + nomeclasse);
                    break;
            }
            ScriviTesto(writer, "    {");
            // Fields keep the order of ListaCampi and obsolete ones are left out. The backing
            // field is the lower-cased name and the property keeps the name as stored:
            // "DataNascita" gives datanascita and DataNascita.
            foreach (Campi campo in ListaCampi)
            {
                if (campo.swObsoleto == true) continue;
                string var = campo.Nome.Trim().ToLower();
                string prop = campo.Nome.Trim();
                string tipodato = GetTipoCampo(campo.DescrizTipiCampi);
                // Every type except string becomes nullable when the field allows null. "decimal?"
                // therefore reaches the attribute switch below as bridator own case.
                if (tipodato != "string" && campo.Isnull == true)
                {
                    tipodato = tipodato + "?";
                }
                // Only C and R declare a private backing field; P falls through to the
                // auto-property branch further down.
                if (scelta == "C" || scelta == "R")
                {
                    ScriviTesto(writer, "        private " + tipodato + " " + var + ";");
                    if (scelta == "C")
                    {
                        // The switch sees the type after the nullable suffix has been added, so
                        // "int?" and "short?" land in the default branch.
                        switch (tipodato)
                        {
                            case "char":
                            case "string":
                                // A length of "max" in any letter case writes no LunghezzaMax
                                // attribute; any other non-empty length is written as it stands.
                                if (!string.IsNullOrEmpty(campo.Lunghezza))
                                    if (campo.Lunghezza.ToLower() != "max")
                                        ScriviTesto(writer, "        [LunghezzaMax(" + campo.Lunghezza + ")]");
                                if (campo.ToUpper == true)
                                    ScriviTesto(writer, "        [ToUpper(true)]");
                                break;
                            // The length must hold a comma. "10,2" gives CifreIntere(10) and
                            // CifreDecimali(2); a length with no comma makes lung[1] throw
                            // IndexOutOfRangeException.
                            case "decimal":
                            case "decimal?":
                                if (!string.IsNullOrEmpty(campo.Lunghezza))
                                {
                                    string[] lung = campo.Lunghezza.Split(',');
                                    ScriviTesto(writer, "        [CifreIntere(" + lung[0].ToString() + ")]");
                                    ScriviTesto(writer, "        [CifreDecimali(" + lung[1].ToString() + ")]");
                                }
                                break;
                            // Here the length must parse as a 16-bit number, or Convert.ToInt16
                            // throws FormatException. "0" writes no attribute.
                            default:
                                if (!string.IsNullOrEmpty(campo.Lunghezza))
                                    if (Convert.ToInt16(campo.Lunghezza) != 0)
                                        ScriviTesto(writer, "        [CifreIntere(" + campo.Lunghezza.ToString() + ")]");
                                break;
                        }
                    }
                    if (campo.RiempiConZeri == true)
                        ScriviTesto(writer, "        [RiempiConZeri(true)]");
                }
                // C and R expose the backing field through a property whose setter calls
                // OnPropertyChanged with the property name. P writes a one-line auto-property.
                if (scelta == "C" || scelta == "R")
                {
                    ScriviTesto(writer, "        public " + tipodato + " " + prop);
                    ScriviTesto(writer, "        {");
                    ScriviTesto(writer, "            get { return " + var + "; }");
                    ScriviTesto(writer, "            set { " + var + " = value; this.OnPropertyChanged(\"" + prop + "\"); }");
                    ScriviTesto(writer, "        }");
                }
                else
                    ScriviTesto(writer, "        public " + tipodato + " " + prop + " { get; set; }");
            }
            // The generated indexer first sets IsValid to true and then tests every required
            // field. Any empty required field sets IsValid to false whatever column is asked for,
            // but the "Campo obbligatorio" text is returned only for the matching column.
            if (scelta == "C")
            {
                ScriviTesto(writer, "        #region IDataErrorInfo Membri di");

                ScriviTesto(writer, "        public string Error");
                ScriviTesto(writer, "        {");
                ScriviTesto(writer, "            get { return null; }");
                ScriviTesto(writer, "        }");
                ScriviTesto(writer, "        public string this[string columnName]");
                ScriviTesto(writer, "        {");
                ScriviTesto(writer, "            get");
                ScriviTesto(writer, "            {");
                ScriviTesto(writer, "                this.IsValid = true;");
                ScriviTesto(writer, "                string obbligatorio = \"Campo obbligatorio\";");
                ScriviTesto(writer, "                string result = null;");
                // Identity fields are skipped, and only fields with Isnull false get a test.
                // Emptiness means an empty string for string, DateTime.MinValue for DateTime, and
                // 0 for every other type.
                foreach (Campi campo in ListaCampi)
                {
                    if (campo.Auto == true) continue;
                    string var = campo.Nome.Trim();
                    string tipodato = GetTipoCampo(campo.DescrizTipiCampi);
                    if (campo.Isnull == false)
                    {
                        if (tipodato == "string")
                            ScriviTesto(writer, "               if (String.IsNullOrEmpty(" + var + "))");
                        else if (tipodato == "DateTime")
                            ScriviTesto(writer, "               if (" + var + " == DateTime.MinValue)");
                        else
                            ScriviTesto(writer, "               if (" + var + " == 0)");
                        ScriviTesto(writer, "                {");
                        ScriviTesto(writer, "                    this.IsValid = false;");
                        ScriviTesto(writer, "                    if (columnName == \"" + var + "\") result = obbligatorio;");
                        ScriviTesto(writer, "                }");
                    }
                }
                ScriviTesto(writer, "                return result;");
                ScriviTesto(writer, "            }");
                ScriviTesto(writer, "        }");
                ScriviTesto(writer, "        #endregion");
            }
            ScriviTesto(writer, "    }");
            ScriviTesto(writer, "#endregion");
            // The stream is rewound and read back in full before decoding, because writing left
            // the position at the end.
            byte[] bytes = new byte[writer.Length];
            writer.Seek(0, SeekOrigin.Begin);
            writer.Read(bytes, 0, (int)writer.Length);
            string valore = System.Text.Encoding.ASCII.GetString(bytes);
            writer.Close();
            // The text goes to the clipboard and no file is written in these modes.
            Clipboard.SetText(valore);
            MessageBox.Show("Fine creazione model");
        }

        /// <summary>
        /// Maps a catalogue type name to a C# type name. Names with no case pass through unchanged,
        /// which is how "int" and "decimal" come out as C# keywords. Matching is case-sensitive, so
        /// "VARCHAR" would also pass through unchanged.
        /// </summary>
        private string GetTipoCampo(string tipocampo)
        {
            string tipodato = tipocampo;
            switch (tipocampo)
            {
                case "bit":
                    tipodato = "bool";
                    break;
                case "smallint":
                    tipodato = "short";
                    break;
                case "tinyint":
                    tipodato = "byte";
                    break;
                case "datetime":
                case "date":
                    tipodato = "DateTime";
                    break;
                case "time":
                    tipodato = "TimeSpan";
                    break;
                case "varchar":
                case "char":
                case "nvarchar":
                case "nchar":
                    tipodato = "string";
                    break;
                case "bigint":
                    tipodato = "long";
                    break;
                default:
                    break;
            }
            return tipodato;
        }
        /// <summary>
        /// Writes the UTF-8 bytes of the text followed by CR and LF (13, 10), so each generated
        /// line ends with a Windows line break. An empty string writes a blank line.
        /// </summary>
        private void ScriviTesto(MemoryStream SW, string stringa)
        {
            byte[] testo = System.Text.Encoding.UTF8.GetBytes(stringa);
            SW.Write(testo, 0, testo.Length);
            SW.WriteByte(13);
            SW.WriteByte(10);
        }

        /// <summary>
        /// Writes Entity Framework Core entity files. F covers TabellaCorrente only; T and B cover
        /// every table from the provider, after a confirmation whose default button is No. Each
        /// entity file has up to three partial class parts: properties, navigation properties, and
        /// a constructor that creates the collections. Afterwards the context and mapping files are
        /// written by CreaDataContextCore.
        /// </summary>
        internal void CreaModelCore(string tipomodel)
        {

            if (tipomodel == "T" || tipomodel == "B")
            {
                if (MessageBox.Show("Confermi la creazione di tutte le tabelle?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            // For F the list holds just the current table. Otherwise it is replaced by a copy of
            // the provider's full table list, with no database filter.
            ObservableCollection<TabelleDB> listatb = new ObservableCollection<TabelleDB>();
            if (tipomodel == "F")
                listatb.Add(TabellaCorrente);
            else
                listatb = new ObservableCollection<TabelleDB>(provider.GetTabelleDB());
            // The loop assigns each table to TabellaCorrente, so the original is kept here and put
            // back at the end. An exception inside the loop skips that step and leaves the last
            // processed table selected.
            TabelleDB tabellaorig = this.TabellaCorrente;
            foreach (TabelleDB t in listatb)
            {
                this.TabellaCorrente = t;
                MemoryStream writer = new MemoryStream();
                string nomeclasse = TabellaCorrente.Nome.Trim();
                nomeclasse = char.ToUpper(nomeclasse[0]) + nomeclasse.Substring(1, nomeclasse.Length - 1).ToLower();
                // The entity class uses the fully lower-cased name, while the file uses the
                // capitalised form: table "CLIENTI" gives class clienti in file "Clienti.cs". The
                // context and mapping code below refers to the same lower-cased names.
                string var = nomeclasse.ToLower();
                ScriviTesto(writer, "using System;");
                ScriviTesto(writer, "using System.Collections.Generic;");
                ScriviTesto(writer, "");
                if (tipomodel == "B")
                    ScriviTesto(writer, "namespace Zenrelor.net.BlazorBooking.Shared.Models");
                else
                    ScriviTesto(writer, "namespace Libreria.Model");

                ScriviTesto(writer, "{");
                #region Model
                ScriviTesto(writer, "    #region proprietà");
                ScriviTesto(writer, "    public partial class " + var);
                ScriviTesto(writer, "    {");
                // Fields are read from the provider for each table, not from ListaCampi, because
                // the table changes on every pass. They are written in Progressivo order.
                ObservableCollection<Campi> listacampi = provider.GetCampi(TabellaCorrente);
                foreach (Campi campo in listacampi.OrderBy(o => o.Progressivo))
                {
                    if (campo.swObsoleto == true) continue;
                    string var2 = campo.Nome.Trim().ToLower();
                    string prop = campo.Nome.Trim();
                    string tipodato = GetTipoCampo(campo.DescrizTipiCampi);
                    // Same rule as in CreaModel: every type except string gets "?" when the field
                    // allows null.
                    if (tipodato != "string")
                        if (campo.Isnull == true)
                            tipodato = tipodato + "?";
                    ScriviTesto(writer, "        public " + tipodato + " " + prop + " { get; set; }");
                }
                ScriviTesto(writer, "    }");
                ScriviTesto(writer, "    #endregion");
                #endregion
                #region Tabelle FK
                // The relations part is written when the provider lists related table names or the
                // table has fields with an FK value. Each FK field gives one reference navigation,
                // and each listed name gives one collection.
                List<string> listatablefk = provider.GetTabellefk(TabellaCorrente.Nome, false);
                if (listatablefk.Count() != 0 || listacampi.Where(x => !string.IsNullOrEmpty(x.FK)).Count() != 0)
                {
                    ScriviTesto(writer, "    #region relazioni");
                    ScriviTesto(writer, "    public partial class " + var);
                    ScriviTesto(writer, "    {");
                    foreach (Campi campo in listacampi.Where(x => !string.IsNullOrEmpty(x.FK)).OrderBy(o => o.Progressivo))
                    {
                        if (campo.swObsoleto == true)
                            continue;
                        // The FK value has the form column.table, and the navigation is named
                        // after the lower-cased table part. FK "Id.Clienti" gives "public virtual
                        // clienti clienti". When NomeFk is set, "_" and the field name are
                        // appended, so two references to the same table get different names.
                        int pos = campo.FK.IndexOf(".");
                        string nomefk = campo.FK.Substring(pos + 1).ToLower();
                        string nrec = "        public virtual " + nomefk + " " + nomefk;
                        if (!string.IsNullOrEmpty(campo.NomeFk))
                            nrec = nrec + "_" + campo.Nome;
                        nrec = nrec + " { get; set; }";
                        ScriviTesto(writer, nrec);
                    }
                    // A name with no underscore becomes List<name> name. With an underscore, the
                    // text before the first underscore is the element type. For table "articoli",
                    // "ordini_cliente" gives List<ordini> ordini_cliente, and "articoli_padre"
                    // refers back to the table itself and gives List<articoli> articoli_padres.
                    foreach (string tfk in listatablefk)
                    {
                        int chiave = tfk.IndexOf("_");
                        if (chiave < 0)
                            ScriviTesto(writer, "        public virtual List<" + tfk + "> " + tfk + " { get; set; }");
                        else
                        {
                            if (t.Nome.ToLower() == tfk.Substring(0, chiave))
                                ScriviTesto(writer, "        public virtual List<" + tfk.Substring(0, chiave) + "> " + tfk + "s { get; set; }");
                            else
                                ScriviTesto(writer, "        public virtual List<" + tfk.Substring(0, chiave) + "> " + tfk + " { get; set; }");
                        }
                    }
                    ScriviTesto(writer, "    }");
                    ScriviTesto(writer, "    #endregion");
                }
                #endregion
                #region Costruttore
                // Only names that do not refer back to the table itself get a new List in the
                // generated constructor, so "articoli_padre" in table articoli is left unassigned.
                if (listatablefk.Count() != 0)
                {
                    ScriviTesto(writer, "    #region costruttore");
                    ScriviTesto(writer, "    public partial class " + var);
                    ScriviTesto(writer, "    {");
                    ScriviTesto(writer, "        public " + var + "()");
                    ScriviTesto(writer, "        {");
                    foreach (string tfk in listatablefk)
                    {
                        int chiave = tfk.IndexOf("_");
                        if (chiave < 0)
                            ScriviTesto(writer, "            " + tfk + " = new List<" + tfk + ">();");
                        else
                        {
                            if (t.Nome.ToLower() != tfk.Substring(0, chiave))
                                ScriviTesto(writer, "            " + tfk + " = new List<" + tfk.Substring(0, chiave) + ">();");
                        }
                    }
                    ScriviTesto(writer, "        }");
                    ScriviTesto(writer, "    }");
                    ScriviTesto(writer, "    #endregion");
                }
                #endregion
                ScriviTesto(writer, "}");
                #region Copio su file
                var nomefile = @"C:\ZENRELOR.NET\zenrelor.net.core\Libreria\DataContext\Model\" + nomeclasse + ".cs";
                if (tipomodel == "B")
                    nomefile = @"C:\zenrelor.net\Zenrelor.net.BlazorBooking\Shared\Models\" + nomeclasse + ".cs";
                // FileMode.Create replaces any existing file of the same name. The target folder
                // is fixed in code and depends only on whether the mode is B.
                using (FileStream writerf = new FileStream(nomefile, FileMode.Create, FileAccess.Write))
                {
                    writer.Seek(0, SeekOrigin.Begin);
                    byte[] file = new byte[writer.Length];
                    writer.Read(file, 0, (int)writer.Length);
                    writerf.Write(file, 0, file.Length);
                }
                writer.Close();
                #endregion
            }

            // T and B regenerate all three contexts, database ids 1 to 3, together with every
            // mapping file. F regenerates the context for the current table's database and the
            // mapping of that one table.
            if (tipomodel == "T" || tipomodel == "B")
            {
                CreaDataContextCore(1, null, tipomodel);
                CreaDataContextCore(2, null, tipomodel);
                CreaDataContextCore(3, null, tipomodel);
            }
            else
            {
                CreaDataContextCore((int)TabellaCorrente.IdDbase, TabellaCorrente.Id, tipomodel);
            }
            TabellaCorrente = tabellaorig;
            MessageBox.Show("Fine creazione model");
        }

        /// <summary>
        /// Writes one DbContext file for the given database id and then one mapping file per table.
        /// Ids 1, 2 and 3 select SystemContext, FilesContext and DBContext. When idtabella is null,
        /// every table of the database gets a mapping; otherwise only that table does. The DbSet
        /// list always covers every non-obsolete table of the database.
        /// </summary>
        private void CreaDataContextCore(int iddbase, int? idtabella, string tipomodel)
        {
            #region Context
            MemoryStream writer = new MemoryStream();
            string nomeclasse = string.Empty;
            switch (iddbase)
            {
                case 1:
                    nomeclasse = "SystemContext";
                    break;
                case 2:
                    nomeclasse = "FilesContext";
                    break;
                case 3:
                    nomeclasse = "DBContext";
                    break;
            }
            ScriviTesto(writer, "using System;");
            if (tipomodel == "B")
            {
                ScriviTesto(writer, "using Zenrelor.net.BlazorBooking.Shared.Models;");
                ScriviTesto(writer, "using Microsoft.EntityFrameworkCore;");
                ScriviTesto(writer, "");
                ScriviTesto(writer, "namespace Zenrelor.net.BlazorBooking.Shared.Contexts");
                ScriviTesto(writer, "{");
                ScriviTesto(writer, "    public class " + nomeclasse + " : DbContext");
            }
            else
            {
                ScriviTesto(writer, "using Libreria.Model;");
                ScriviTesto(writer, "using Microsoft.EntityFrameworkCore;");
                ScriviTesto(writer, "");
                ScriviTesto(writer, "namespace Libreria.DataContext");
                ScriviTesto(writer, "{");
                ScriviTesto(writer, "    public class Libreria" + nomeclasse + " : DbContext");
            }
            ScriviTesto(writer, "    {");
            // DBContext alone gets a constructor that takes a database name, plus the
            // Databaseelaborato property. Its OnConfiguring uses the default connection when the
            // name is empty and a named database otherwise, so one context class can open any
            // customer database.
            if (nomeclasse == "DBContext")
            {
                ScriviTesto(writer, "        public LibreriaDBContext(string databaseelaborato)");
                ScriviTesto(writer, "        {");
                ScriviTesto(writer, "            Databaseelaborato = databaseelaborato;");
                ScriviTesto(writer, "        }");
                ScriviTesto(writer, "");
                ScriviTesto(writer, "        public LibreriaDBContext()");
                ScriviTesto(writer, "        {");
                ScriviTesto(writer, "        }");
                ScriviTesto(writer, "");
            }

            // Tables are filtered by database id and sorted by name, and obsolete ones are left
            // out. This holds both for the DbSet properties and for the configurations applied in
            // OnModelCreating.
            ObservableCollection<TabelleDB> lista = provider.GetTabelleDB();
            foreach (TabelleDB item in lista.Where(x => x.IdDbase == iddbase).OrderBy(o => o.Nome))
            {
                if (item.swObsoleto == null || item.swObsoleto == false)
                    ScriviTesto(writer, "        public DbSet<" + item.Nome.ToLower() + "> " + item.Nome.ToLower() + " { get; set; }");
            }
            if (nomeclasse == "DBContext")
            {
                ScriviTesto(writer, "        public string Databaseelaborato { get; }");
            }
            ScriviTesto(writer, "");
            // Mode B generates a constructor that takes DbContextOptions and leaves configuration
            // to the host. The other modes generate OnConfiguring with a connection string from
            // InfoGlobali.
            if (tipomodel == "B")
            {
                ScriviTesto(writer, "        public " + nomeclasse + "(DbContextOptions<" + nomeclasse + ">options):base (options)");
                ScriviTesto(writer, "        {");
                ScriviTesto(writer, "        }");
            }
            else
            {
                ScriviTesto(writer, "        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)");
                ScriviTesto(writer, "        {");
                if (nomeclasse == "DBContext")
                {
                    ScriviTesto(writer, "            if (string.IsNullOrEmpty(Databaseelaborato))");
                    ScriviTesto(writer, "                optionsBuilder.UseSqlServer(Libreria.InfoGlobali.StringaConnessioneDB());");
                    ScriviTesto(writer, "            else");
                    ScriviTesto(writer, "                optionsBuilder.UseSqlServer(Libreria.InfoGlobali.StringaConnessioneDB(Databaseelaborato));");
                }
                else
                    ScriviTesto(writer, "            optionsBuilder.UseSqlServer(Libreria.InfoGlobali.StringaConnessione" + nomeclasse.Replace("Context", "") + "());");
                ScriviTesto(writer, "        }");
            }
            // Each table gets one ApplyConfiguration call, naming a mapping class after the
            // lower-cased table name, as generated in the loop below.
            ScriviTesto(writer, "        protected override void OnModelCreating(ModelBuilder modelBuilder)");
            ScriviTesto(writer, "        {");
            foreach (TabelleDB item in lista.Where(x => x.IdDbase == iddbase).OrderBy(o => o.Nome))
            {
                if (item.swObsoleto == null || item.swObsoleto == false)
                {
                    if (tipomodel == "B")
                        ScriviTesto(writer, "            modelBuilder.ApplyConfiguration(new Mapping." + item.Nome.ToLower() + "());");
                    else
                        ScriviTesto(writer, "            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping." + item.Nome.ToLower() + "());");
                }
            }
            ScriviTesto(writer, "        }");
            ScriviTesto(writer, "    }");
            ScriviTesto(writer, "}");
            #region Copio su file
            // The file name drops "Context" and adds the prefix: DBContext is saved as
            // "LibreriaDB.cs" and SystemContext as "LibreriaSystem.cs". Mode B keeps the class
            // name, as in "DBContext.cs".
            string nomefile = @"C:\ZENRELOR.NET\zenrelor.net.core\Libreria\DataContext\Libreria" + nomeclasse.Replace("Context", "") + ".cs";
            if (tipomodel == "B")
                nomefile = @"C:\zenrelor.net\Zenrelor.net.BlazorBooking\Shared\Contexts\" + nomeclasse + ".cs";
            using (FileStream writerf = new FileStream(nomefile, FileMode.Create, FileAccess.Write))
            {
                writer.Seek(0, SeekOrigin.Begin);
                byte[] file = new byte[writer.Length];
                writer.Read(file, 0, (int)writer.Length);
                writerf.Write(file, 0, file.Length);
            }
            writer.Close();
            #endregion
            #endregion
            #region Mapping
            // The stream variable is reused: each table gets a fresh MemoryStream because the
            // previous one was closed after its file was written.
            foreach (TabelleDB itemtabella in lista.Where(x => x.IdDbase == iddbase && (idtabella == null || x.Id == idtabella)).OrderBy(o => o.Nome))
            {
                writer = new MemoryStream();
                ScriviTesto(writer, "using Microsoft.EntityFrameworkCore;");
                ScriviTesto(writer, "");
                if (tipomodel == "B")
                {
                    ScriviTesto(writer, "namespace Zenrelor.net.BlazorBooking.Shared.Mapping");
                    ScriviTesto(writer, "{");
                    ScriviTesto(writer, "    public class " + itemtabella.Nome.ToLower() + " : IEntityTypeConfiguration<Models." + itemtabella.Nome.ToLower() + ">");
                    ScriviTesto(writer, "    {");
                    ScriviTesto(writer, "        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Models." + itemtabella.Nome.ToLower() + "> modelBuilder)");
                }
                else
                {
                    ScriviTesto(writer, "namespace Libreria.DataContext.Mapping");
                    ScriviTesto(writer, "{");
                    ScriviTesto(writer, "    public class " + itemtabella.Nome.ToLower() + " : IEntityTypeConfiguration<Libreria.Model." + itemtabella.Nome.ToLower() + ">");
                    ScriviTesto(writer, "    {");
                    ScriviTesto(writer, "        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model." + itemtabella.Nome.ToLower() + "> modelBuilder)");
                }
                ScriviTesto(writer, "        {");
                ObservableCollection<Campi> listacampi = provider.GetCampi(itemtabella);
                // Counts primary key fields that are not identity. The count selects between a
                // single HasKey, a composite HasKey, or none at all.
                int pk = listacampi.Where(x => x.PK == true && x.Auto == false).Count();
                bool keypresente = false;
                // The field loop runs only when the table has an FK field or a non-identity key;
                // tables with only an identity key get no HasKey line.
                if (listacampi.Where(x => !string.IsNullOrEmpty(x.FK)).Count() != 0 || pk != 0)
                {
                    foreach (Campi campo in listacampi.Where(x => (x.IdTabella == itemtabella.Id)).OrderBy(o => o.Progressivo))
                    {
                        if (campo.swObsoleto == true)
                            continue;
                        if (!string.IsNullOrEmpty(campo.FK))
                        {
                            // Without NomeFk, the FK field maps to one reference and a collection
                            // named after this table. In table ordini, field IdCliente with FK
                            // "Id.Clienti" gives HasOne(z => z.clienti).WithMany(z =>
                            // z.ordini).HasForeignKey(z => z.IdCliente).
                            if (string.IsNullOrEmpty(campo.NomeFk))
                            {
                                ScriviTesto(writer, "            modelBuilder.HasOne(z => z." + campo.FK.Substring(campo.FK.IndexOf(".") + 1).ToLower() +
                                    ").WithMany(z => z." + itemtabella.Nome.ToLower() + ").HasForeignKey(z => z." + campo.Nome + ");");
                            }
                            else
                            {
                                // With NomeFk, both navigation names get "_" and NomeFk appended.
                                // When the field points back to its own table, the collection also
                                // gets "s", so its name differs from the reference.
                                string aggiunta = "";
                                if (campo.FK.Substring(campo.FK.IndexOf(".") + 1).ToLower() == itemtabella.Nome)
                                    aggiunta = "s";
                                ScriviTesto(writer, "            modelBuilder.HasOne(z => z." + campo.FK.Substring(campo.FK.IndexOf(".") + 1).ToLower() + "_" + campo.NomeFk +
                                    ").WithMany(z => z." + itemtabella.Nome.ToLower() + "_" + campo.NomeFk + aggiunta + ").HasForeignKey(z => z." + campo.Nome + ");");
                            }
                        }
                        // A composite key is written once, as the first field is visited. A single
                        // key is written when bridator own field is reached.
                        if (pk > 1 && !keypresente)
                        {
                            string rec = "            modelBuilder.HasKey(z => new { ";
                            string ricercapk = string.Empty;
                            // The key parts follow Progressivo order and are joined with " , ".
                            // Keys Anno and Numero give "modelBuilder.HasKey(z => new { z.Anno ,
                            // z.Numero });".
                            foreach (Campi item in listacampi.Where(x => (x.IdTabella == itemtabella.Id) && x.PK == true && x.Auto == false).OrderBy(o => o.Progressivo))
                            {
                                if (!string.IsNullOrEmpty(ricercapk))
                                    ricercapk = ricercapk + " , ";
                                ricercapk = ricercapk + "z." + item.Nome;
                            }
                            rec = rec + ricercapk + " });";
                            ScriviTesto(writer, rec);
                            keypresente = true;
                        }
                        else if (pk == 1 && campo.PK == true && campo.Auto == false)
                            ScriviTesto(writer, "            modelBuilder.HasKey(z => z." + campo.Nome + ");");
                    }
                }
                #region relazioni with many
                // With true as the second argument, each entry has the form collection|field. An
                // entry with no "|" makes Substring throw ArgumentOutOfRangeException.
                List<string> listatablefk = provider.GetTabellefk(itemtabella.Nome, true);
                if (listatablefk.Count() != 0 || listacampi.Where(x => !string.IsNullOrEmpty(x.FK)).Count() != 0)
                {
                    foreach (string tfk in listatablefk)
                    {
                        // For table clienti, "ordini|IdCliente" gives HasMany(z =>
                        // z.ordini).WithOne(z => z.clienti).HasForeignKey(z => z.IdCliente).
                        // "ordini_Fatt|IdClienteFatt" gives WithOne(z => z.clienti_Fatt), because
                        // the suffix is taken from the underscore on.
                        int dove = tfk.IndexOf("|");
                        var prima = tfk.Substring(0, dove);
                        var dopo = tfk.Substring(dove + 1);
                        if (prima.IndexOf("_") < 0)
                        {
                            ScriviTesto(writer, "            modelBuilder.HasMany(z => z." + prima + ").WithOne(z => z." + itemtabella.Nome.ToLower() +
                               ").HasForeignKey(z => z." + dopo + ");");
                        }
                        else
                        {
                            string aggiuntas = "";
                            // As in the entity file, a collection that points back to the table
                            // itself gets "s", which matches the name the entity generator used.
                            if (itemtabella.Nome.ToLower() == prima.Substring(0, prima.IndexOf("_")))
                                aggiuntas = "s";
                            ScriviTesto(writer, "            modelBuilder.HasMany(z => z." + prima + aggiuntas + ").WithOne(z => z." + itemtabella.Nome.ToLower() + prima.Substring(prima.IndexOf("_")) +
                                ").HasForeignKey(z => z." + dopo + ");");
                        }
                    }
                }
                #endregion
                #region relazioni with precision
                // Fields with type Id 11 get an explicit precision. A missing length, or one
                // without exactly two parts, is reported in a message box, the field is skipped
                // and the file is still written.
                if (listacampi.Where(x => x.IdTipiCampi == 11).Count() != 0)
                {
                    foreach (Campi campo in listacampi.Where(x => x.IdTipiCampi == 11).OrderBy(o => o.Progressivo))
                    {
                        if (campo.swObsoleto == true)
                            continue;
                        if (string.IsNullOrEmpty(campo.Lunghezza))
                        {
                            MessageBox.Show("Errore definizione lunghezza " + itemtabella.Nome + " " + campo.Nome);
                            continue;
                        }
                        string[] dimensioni = campo.Lunghezza.Split(',');
                        if (dimensioni.Length != 2)
                        {
                            MessageBox.Show("Errore definizione lunghezza " + itemtabella.Nome + " " + campo.Nome);
                            continue;
                        }
                        // The precision is the total number of digits: "10,2" gives
                        // HasPrecision(12,2). A part that is not a number makes Convert.ToInt16
                        // throw.
                        int numint = Convert.ToInt16(dimensioni[0]);
                        int numdec = Convert.ToInt16(dimensioni[1]);
                        ScriviTesto(writer, "            modelBuilder.Property(x => x." + campo.Nome + ").HasPrecision(" +
                            (numint + numdec).ToString() + "," + numdec.ToString() + ");");
                    }
                }
                #endregion
                ScriviTesto(writer, "        }");
                ScriviTesto(writer, "    }");
                ScriviTesto(writer, "}");
                #region Copio su file
                nomefile = @"C:\ZENRELOR.NET\zenrelor.net.core\Libreria\DataContext\Mapping\" + itemtabella.Nome + ".cs";
                if (tipomodel == "B")
                    nomefile = @"C:\zenrelor.net\Zenrelor.net.BlazorBooking\Shared\Mapping\" + itemtabella.Nome + ".cs";
                using (FileStream writerf = new FileStream(nomefile, FileMode.Create, FileAccess.Write))
                {
                    writer.Seek(0, SeekOrigin.Begin);
                    byte[] file = new byte[writer.Length];
                    writer.Read(file, 0, (int)writer.Length);
                    writerf.Write(file, 0, file.Length);
                }
                writer.Close();
                #endregion
            }
            #endregion
        }
        #endregion
        #region tipi campi
        internal void VediPageTipiCampi()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseTipiCampi>(this.ListaUC, this);
        }
        public void EsciPageTipiCampi()
        {
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        internal void GetTipiCampi()
        {
            ListaTipiCampi = provider.GetTipiCampi();
        }
        /// <summary>
        /// The new type is put into the visible list before it is saved, as happens with tables.
        /// </summary>
        internal void AggiungiTipiCampi()
        {
            TipoCampoCorrente = new TipiCampi();
            ListaTipiCampi.Add(TipoCampoCorrente);
            VediPageGestioneTipiCampi();
        }
        internal void VediPageGestioneTipiCampi()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseGestioneTipiCampi>(this.ListaUC, this);
        }
        internal void EsciPageGestioneTipiCampi()
        {
            provider.GetTipiCampi();
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        internal void AggiornaTipiCampi()
        {
            provider.AggiornaTipiCampi(TipoCampoCorrente);
            EsciPageGestioneTipiCampi();
        }
        /// <summary>
        /// ListaTipiCampi is not changed here, so the deleted entry stays in that collection until
        /// GetTipiCampi or VediPageCampi reloads it.
        /// </summary>
        internal void CancellaTipiCampi()
        {
            provider.CancellaTipiCampi(TipoCampoCorrente);
            EsciPageGestioneTipiCampi();
        }
        #endregion

        #region Crea SQL
        /// <summary>
        /// The current path goes to the folder picker, and its result replaces PercorsoCopie.
        /// </summary>
        internal void Sceltadirectory()
        {
            PercorsoCopie = Varie.SceltaDirectory(PercorsoCopie);
        }
        internal void VediPageGestioneCreaSQL()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseCreaSQL>(this.ListaUC, this);
        }
        internal void EsciPageGestioneCreaSQL()
        {
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        /// <summary>
        /// With no database chosen, the list is emptied rather than loaded. Otherwise every table
        /// of the database is loaded, and FiltroTabella is ignored.
        /// </summary>
        internal void VisualizzaTabelleCreaSQL()
        {
            if (DatabaseCorrente.Id == 0)
                ListaTabelleDB.Clear();
            else
                ListaTabelleDB = provider.GetTabelleDB(DatabaseCorrente, "");
        }
        /// <summary>
        /// Builds a SQL Server script for the selected tables of DatabaseCorrente. The SMO Table,
        /// Column, Index and ForeignKey objects are built in memory and never created on the
        /// server, which is used only to script them. Each table is written with its indexes first,
        /// then all foreign keys in a second pass, so every referenced table already exists when a
        /// constraint is added.
        /// </summary>
        internal void CreaSQL()
        {
            // It stays false throughout. The table and index scripts are therefore written, and
            // foreign keys are added without the preceding drop block.
            bool TableMigliorate = false;
            if (string.IsNullOrEmpty(PercorsoCopie))
            {
                MessageBox.Show("Attenzione bisogna impostare il percorso");
                return;
            }
            // The file is created before the try and closed after the catch. An error while
            // scripting is shown in a message box and leaves a partial file behind.
            StreamWriter sw = File.CreateText(PercorsoCopie + DatabaseCorrente.Descrizione.Trim() + ".sql");
            sw.WriteLine("USE [" + DatabaseCorrente.Descrizione.Trim() + "]");
            sw.WriteLine("GO");
            try
            {
                ServerConnection conn = new ServerConnection(InfoGlobali.NomeServer + @"\DEBUGCORE", "sa", "<password>");
                conn.Connect();
                Server server = new Server(conn);
                Database database = new Database(server, DatabaseCorrente.Descrizione);
                // Only tables whose Selezionato flag is set are added to the in-memory database.
                foreach (TabelleDB tb in ListaTabelleDB.Where(x => x.Selezionato))
                {
                    Table outTable = new Table(database, tb.Nome);
                    database.Tables.Add(outTable);
                    ListaTipiCampi = provider.GetTipiCampi();
                    ListaCampiTabella = provider.GetCampi(tb);
                    foreach (Campi campo in ListaCampiTabella)
                    {
                        Column col = new Column(outTable, campo.Nome);
                        int lung = 0;
                        int scala = 0;
                        // Turns the stored length into size and scale. "max" becomes 999, which dt
                        // reads as VARCHAR(MAX). "10,2" gives lung 12 and scala 2, and "50" gives
                        // 50. An empty length leaves both at 0.
                        if (!string.IsNullOrEmpty(campo.Lunghezza))
                        {
                            if (campo.Lunghezza.ToLower() == "max")
                            {
                                lung = 999;
                            }
                            else
                            {
                                int posizione = campo.Lunghezza.IndexOf(",");
                                if (posizione != -1)
                                {
                                    lung = Convert.ToInt32(campo.Lunghezza.Substring(0, posizione));
                                    scala = Convert.ToInt32(campo.Lunghezza.Substring(posizione + 1, campo.Lunghezza.Length - posizione - 1));
                                    lung = lung + scala;
                                }
                                else
                                {
                                    lung = Convert.ToInt32(campo.Lunghezza);
                                }
                            }
                        }
                        col.DataType = dt(campo.DescrizTipiCampi, lung, scala);
                        col.Nullable = Convert.ToBoolean(campo.Isnull);
                        // Each field marked as key adds its own clustered index named "PK_" plus
                        // the table name.
                        if (campo.PK == true)
                        {
                            Index index = new Index(outTable, "PK_" + tb.Nome);
                            index.IndexKeyType = IndexKeyType.DriPrimaryKey;
                            index.IndexedColumns.Add(new IndexedColumn(index, campo.Nome));
                            index.IsClustered = true;
                            index.IgnoreDuplicateKeys = false;
                            index.DisallowPageLocks = false;
                            index.DisallowRowLocks = false;
                            index.PadIndex = false;
                            outTable.Indexes.Add(index);
                        }
                        // Identity columns start at 1 and increase by 1.
                        if (campo.Auto == true)
                        {
                            col.Identity = true;
                            col.IdentitySeed = 1;
                            col.IdentityIncrement = 1;
                        }
                        // The FK value has the form column.table: the part before the dot is the
                        // referenced column and the part after it is the referenced table.
                        if (!string.IsNullOrEmpty(campo.FK))
                        {
                            int posizione = campo.FK.IndexOf(".");
                            string prima = campo.FK.Substring(0, posizione);
                            string dopo = campo.FK.Substring(posizione + 1, campo.FK.Length - posizione - 1);
                            // Progressivo makes the constraint name unique when two fields
                            // reference the same table: "FK_ordini_Clienti_3" and
                            // "FK_ordini_Clienti_4".
                            ForeignKey fk = new ForeignKey(outTable, "FK_" + tb.Nome + "_" + dopo + "_" + campo.Progressivo);
                            fk.Columns.Add(new ForeignKeyColumn(fk, campo.Nome, prima));
                            fk.IsChecked = true;
                            fk.ReferencedTable = dopo;
                            outTable.ForeignKeys.Add(fk);
                        }
                        outTable.Columns.Add(col);
                    }
                }
                // These options make the index and foreign key scripts include their key and
                // constraint clauses.
                var options = new ScriptingOptions();
                options.Add(ScriptOption.DriAllConstraints);
                options.Add(ScriptOption.DriAllKeys);
                foreach (Table table in database.Tables)
                {
                    sw.WriteLine("/****** Tabella " + table.Name + " " + DateTime.Now.ToString() + "******/");
                    sw.WriteLine("SET ANSI_NULLS ON");
                    sw.WriteLine("GO");
                    sw.WriteLine("SET QUOTED_IDENTIFIER ON");
                    sw.WriteLine("GO");
                    // Table.Script returns a StringCollection; it is copied into an array so that
                    // the statements can be written one by one.
                    System.Collections.Specialized.StringCollection sc = table.Script();
                    string[] elenco = new string[sc.Count];
                    sc.CopyTo(elenco, 0);
                    if (!TableMigliorate)
                    {
                        foreach (string Statement in elenco)
                        {
                            sw.WriteLine(Statement.ToString());
                        }
                    }
                    if (!TableMigliorate)
                    {
                        foreach (Index idx in table.Indexes)
                        {
                            foreach (string index in idx.Script(options))
                            {
                                sw.WriteLine(index);
                                sw.WriteLine("GO");
                            }
                        }
                    }
                }
                // Second pass: the constraints are written only once every CREATE TABLE is in the
                // file.
                foreach (Table table in database.Tables)
                {
                    foreach (ForeignKey f in table.ForeignKeys)
                    {
                        foreach (string Statement in f.Script(options))
                        {
                            if (TableMigliorate)
                            {
                                sw.WriteLine("IF EXISTS (SELECT * FROM sys.foreign_keys WHERE object_id = OBJECT_ID('" + f.Name + "'))");
                                sw.WriteLine("BEGIN");
                                sw.WriteLine("   ALTER TABLE " + table.Name + " DROP CONSTRAINT " + f.Name);
                                sw.WriteLine("END");
                                sw.WriteLine("GO");
                            }
                            sw.WriteLine(Statement);
                            sw.WriteLine("GO");
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                System.Windows.MessageBox.Show(ex.Message);
            }
            sw.Close();
            MessageBox.Show("Fine creazione script");
        }
        /// <summary>
        /// Maps a catalogue type name to an SMO DataType, using lung and scala as computed in
        /// CreaSQL. A name with no case returns null.
        /// </summary>
        private DataType dt(string td, int lung, int scala)
        {
            DataType dt = null;
            switch (td)
            {
                case "bit":
                    dt = DataType.Bit;
                    break;
                case "int":
                    dt = DataType.Int;
                    break;
                case "char":
                    dt = DataType.Char(lung);
                    break;
                // The sentinel 999 from CreaSQL selects VARCHAR(MAX); any other length is used as
                // given.
                case "varchar":
                    if (lung != 999)
                        dt = DataType.VarChar(lung);
                    else
                        dt = DataType.VarCharMax;
                    break;
                case "bigint":
                    dt = DataType.BigInt;
                    break;
                case "binary":
                    dt = DataType.Binary(lung);
                    break;
                case "smallint":
                    dt = DataType.SmallInt;
                    break;
                case "tinyint":
                    dt = DataType.TinyInt;
                    break;
                case "datetime":
                    dt = DataType.DateTime;
                    break;
                case "time":
                    dt = DataType.Time(scala);
                    break;
                case "date":
                    dt = DataType.Date;
                    break;
                // SMO takes scale first and precision second: scala 2 and lung 12 give
                // decimal(12,2).
                case "decimal":
                    dt = DataType.Decimal(scala, lung);
                    break;
                case "nchar":
                    dt = DataType.NChar(lung);
                    break;
                case "nvarchar":
                    dt = DataType.NVarChar(lung);
                    break;
            }
            return dt;
        }
        #endregion Crea

        #region controllo gestionedatabase
        /// <summary>
        /// The Controllo command is disabled only when the chosen database is described as "Tutti".
        /// </summary>
        private bool CanVediPageControllo()
        {
            if (DatabaseCorrente.Descrizione == "Tutti")
                return false;
            return true;
        }
        public void VediPageControllo()
        {
            Libreria.InfoPage.VediPage<UCGestioneDatabaseControllo>(this.ListaUC, this);
        }
        public void EsciPageControllo()
        {
            Libreria.InfoPage.EsciPage(this.ListaUC);
        }
        /// <summary>
        /// Reads every table and column of a server database through SMO into two DataTables. It
        /// then compares them with the catalogue in both directions and collects one message per
        /// difference in ListaDifferenze. Only the tables now in ListaTabelleDB count as the
        /// catalogue, so a table hidden by FiltroTabella is reported as missing.
        /// </summary>
        public void DifferenzeControllo()
        {
            // NomeTabella is the primary key of this table so that Rows.Find can locate a server
            // table by name in the second pass.
            DataTable tabelle = new DataTable("nomeTabella");
            tabelle.Columns.Add(new DataColumn("NomeTabella"));
            tabelle.Columns.Add(new DataColumn("Schema"));
            DataColumn[] columns = new DataColumn[1];
            columns[0] = tabelle.Columns["NomeTabella"];
            tabelle.PrimaryKey = columns;
            // The comparisons read these columns by position: 2 type, 3 identity, 4 primary key, 5
            // foreign key, 6 nullable. The order of the Add calls must not change.
            DataTable campi = new DataTable("nomeCampo");
            campi.Columns.Add(new DataColumn("NomeTabella"));
            campi.Columns.Add(new DataColumn("NomeCampo"));
            campi.Columns.Add(new DataColumn("DataType"));
            campi.Columns.Add(new DataColumn("IsIdentity"));
            campi.Columns.Add(new DataColumn("IsPrimaryKey"));
            campi.Columns.Add(new DataColumn("IsForeignKey"));
            campi.Columns.Add(new DataColumn("CanContainNulls"));
            campi.Columns.Add(new DataColumn("Indexes"));
            campi.Columns.Add(new DataColumn("Relations"));


            ServerConnection conn = new ServerConnection();
            conn.ServerInstance = InfoGlobali.NomeServer + @"\DEBUGCORE";
            conn.LoginSecure = false;
            conn.Login = "sa";
            conn.Password = "<password>";
            conn.Connect();
            Server server = new Server(conn);
            Database database;
            // With no filter, the current catalogue database is inspected. With a filter, the
            // "ZENRELOR_" prefix is added to the filter to form the database name.
            if (string.IsNullOrEmpty(FiltroDbase))
                database = server.Databases[DatabaseCorrente.Descrizione.TrimEnd()];
            else
                database = server.Databases["ZENRELOR_" + FiltroDbase.TrimEnd()];
            // Flags are stored as their ToString text, "True" or "False", so they can be compared
            // with the catalogue values turned into text.
            foreach (Table tableItr in database.Tables)
            {
                DataRow rowt = tabelle.NewRow();
                rowt["NomeTabella"] = tableItr.Name;
                rowt["Schema"] = tableItr.Schema;
                tabelle.Rows.Add(rowt);
                foreach (Column column in tableItr.Columns)
                {
                    DataRow rowc = campi.NewRow();
                    rowc["NomeTabella"] = tableItr.Name;
                    rowc["NomeCampo"] = column.Name;
                    rowc["DataType"] = column.DataType.ToString();
                    rowc["IsIdentity"] = column.Identity.ToString();
                    rowc["IsPrimaryKey"] = column.InPrimaryKey.ToString();
                    rowc["IsForeignKey"] = column.IsForeignKey.ToString();
                    rowc["CanContainNulls"] = column.Nullable.ToString();
                    // The index and relation counts are collected but never compared.
                    rowc["Indexes"] = column.EnumIndexes().Rows.Count;
                    rowc["Relations"] = column.EnumForeignKeys().Rows.Count;
                    campi.Rows.Add(rowc);
                }
            }
            // First pass, server to catalogue: each server table and column is looked up by exact
            // name in the catalogue.
            ListaDifferenze = new ObservableCollection<DifferenzeControlli>();
            foreach (DataRow row in tabelle.Rows)
            {
                // Names are matched exactly, including case.
                TabelleDB tb = ListaTabelleDB.FirstOrDefault(z => z.Nome == row["NomeTabella"].ToString());
                if (tb == null)
                {
                    DifferenzeControlli rec = new DifferenzeControlli();
                    rec.Differenze = "Manca la tabella " + row["NomeTabella"].ToString() + " nell'origine";
                    ListaDifferenze.Add(rec);
                    continue;
                }
                ObservableCollection<Campi> listacampi = provider.GetCampi(tb);
                string sqlCampo = "NomeTabella = '" + tb.Nome + "'";
                DataRow[] lcampi = campi.Select(sqlCampo);
                foreach (DataRow rigo in lcampi)
                {
                    string nome = rigo["NomeCampo"].ToString();
                    string tabellacampo = "Tabella " + tb.Nome + " campo " + nome;
                    Campi cp = listacampi.FirstOrDefault(x => x.Nome == nome);
                    if (cp == null)
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "Campo mancante CREATABELLE " + tabellacampo;
                        ListaDifferenze.Add(rec);
                        continue;
                    }
                    // Only the type text is compared, so lengths and precision differences are not
                    // reported.
                    if (rigo[2].ToString() != cp.DescrizTipiCampi)
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "Tipo campo <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (rigo[3].ToString() != cp.Auto.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "IsIdentity <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    // A null PK in the catalogue gives an empty string, which matches neither
                    // "True" nor "False", so the field is always reported.
                    if (rigo[4].ToString() != cp.PK.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "PK <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    // The foreign key check runs one way only. It reports a catalogue FK whose
                    // server column is not a foreign key, but not a server key missing from the
                    // catalogue.
                    if (!string.IsNullOrEmpty(cp.FK) && rigo[5].ToString() == "False")
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "FK <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (rigo[6].ToString() != cp.Isnull.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "isnull <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                }
            }
            // Second pass, catalogue to server: tables and fields missing on the server are
            // reported, and the rest repeat the same checks from the catalogue side.
            TabelleDB tabellaDB = null;
            foreach (TabelleDB tabella in ListaTabelleDB)
            {
                tabellaDB = tabella;
                DataRow row = tabelle.Rows.Find(tabella.Nome);
                if (row == null)
                {
                    DifferenzeControlli rec = new DifferenzeControlli();
                    rec.Differenze = "Manca la tabella " + tabella.Nome + " nella destinazione ";
                    ListaDifferenze.Add(rec);
                    continue;
                }
                ObservableCollection<Campi> listacampidb = provider.GetCampi(tabellaDB);
                foreach (Campi item in listacampidb)
                {
                    string sqlCampo = $"NomeTabella = '{tabella.Nome}' AND NomeCampo ='{item.Nome}'";
                    DataRow? rigo = campi.Select(sqlCampo).FirstOrDefault();
                    string tabellacampo = "Tabella " + tabella.Nome + " campo " + item.Nome;
                    if (rigo == null)
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "Campo mancante DB " + tabellacampo;
                        ListaDifferenze.Add(rec);
                        continue;
                    }
                    if (rigo[2].ToString() != item.DescrizTipiCampi)
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "Tipo campo <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (rigo[3].ToString() != item.Auto.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "IsIdentity <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (rigo[4].ToString() != item.PK.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "PK <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (!string.IsNullOrEmpty(item.FK) && rigo[5].ToString() == "False")
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "FK <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                    if (rigo[6].ToString() != item.Isnull.ToString())
                    {
                        DifferenzeControlli rec = new DifferenzeControlli();
                        rec.Differenze = "isnull <> " + tabellacampo;
                        ListaDifferenze.Add(rec);
                    }
                }
            }
            // The connection is closed only when the method reaches its end.
            conn.Disconnect();
        }
        /// <summary>
        /// One entry per difference found, holding the message shown in the list.
        /// </summary>
        public class DifferenzeControlli
        {
            public string Differenze { get; set; }
        }
        #endregion

        #region stampa
        /// <summary>
        /// Flattens ListaCampi into rows for printing, in the list's current order. Flags become
        /// "S" or "N", with null counting as "N". The type text is looked up with First, which
        /// throws if the type is not in ListaTipiCampi.
        /// </summary>
        internal void CaricaDatiPerStampa()
        {
            ListaPerStampa = new ObservableCollection<TabellaPerStampa>();
            foreach (var item in ListaCampi)
            {
                TabellaPerStampa rec =new TabellaPerStampa();
                rec.Progressivo = item.Progressivo;
                rec.Nome = item.Nome;
                rec.TipoCampo = ListaTipiCampi.First(x=>x.Id==item.IdTipiCampi).Tipo;
                rec.Lunghezza= item.Lunghezza;
                rec.Isnull = (item.Isnull == true)?"S":"N";
                rec.Pk= (item.PK == true) ? "S" : "N";
                rec.Auto = (item.Auto == true) ? "S" : "N";
                rec.Fk = item.FK;
                rec.Annotazioni = item.Annotazioni;
                ListaPerStampa.Add(rec);
            }
        }
        #endregion
        #region Aggiorna Databases
        /// <summary>
        /// Runs the update on a BackgroundWorker so the window keeps responding. RunWorkerCompleted
        /// is raised on the thread that called RunWorkerAsync, so started from the UI,
        /// FineAggiornaDatabases runs there.
        /// </summary>
        internal void AggiornaDatabases()
        {
            System.ComponentModel.BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork +=
                new DoWorkEventHandler(InizioAggiornaDatabases);
            worker.RunWorkerCompleted +=
                new RunWorkerCompletedEventHandler(FineAggiornaDatabases);
            worker.RunWorkerAsync();
        }
        /// <summary>
        /// The instance name is fixed here; the method below adds it to InfoGlobali.NomeServer.
        /// </summary>
        private void InizioAggiornaDatabases(object sender, DoWorkEventArgs e)
        {
            EseguiAggiornaDatabases("DEBUGCORE");
        }
        /// <summary>
        /// This reads the update script again for each database. Because it runs on the
        /// BackgroundWorker thread, bridator MessageBox calls come from a non-UI thread.
        /// </summary>
        private void EseguiAggiornaDatabases(string nomeistanza)
        {
            List<string> listadb = new List<string>();
            listadb.Clear();
            Server server = new Server(new ServerConnection(InfoGlobali.NomeServer + @"\" + nomeistanza, "sa", "<password>"));
            foreach (Database database in server.Databases)
            {
                // Only databases whose name contains ZENRELOR_ are updated, and the system and
                // files databases are then excluded. This leaves just the customer databases.
                if (database.Name.ToUpper().IndexOf("ZENRELOR_") == -1)
                    continue;
                if (database.Name.ToLower() == "zenrelor_system" || database.Name.ToLower() == "zenrelor_files")
                    continue;
                listadb.Add(database.Name);
            }
            string filescript = @"\\fileserver.example\LAVORO\ZENRELOR.NET\AGGIORNAMENTO\DB.SQL";
            // The databases are updated one after another in the order SMO listed them.
            foreach (string nomedb in listadb)
            {
                FiltroDbase = nomedb;
                // Each database gets bridator own connection and transaction. A failure rolls back only
                // that database, and the loop then moves on to the next one.
                string connecttion = "Data Source=" + InfoGlobali.NomeServer + @"\" + nomeistanza + ";Initial Catalog=" + nomedb + ";User ID=zenrelor;Password=<password>;Trusted_Connection=False;";
                using SqlConnection myConnection = new(connecttion);
                myConnection.Open();

                // The whole script runs inside this transaction, so a failed database keeps none
                // of the script's changes.
                SqlTransaction trans = myConnection.BeginTransaction();
                try
                {
                    string ca = string.Empty;
                    string nomeriga = string.Empty;
                    // The script file is read from a fixed network location, once for each
                    // database.
                    using (StreamReader sr = new StreamReader(filescript))
                    {
                        while (sr.Peek() >= 0)
                        {
                            nomeriga = sr.ReadLine();
                            // The placeholder ZENRELOR_DB in the script is replaced with the name
                            // of the database currently being updated. This lets one script file
                            // serve every customer database.
                            nomeriga = nomeriga.Replace("ZENRELOR_DB", nomedb);
                            // A line that begins with "go" has that word removed. SqlCommand sends
                            // the whole text as one batch, and the batch separator is not valid
                            // T-SQL, so it would fail if left in. Only the first two characters
                            // are removed, so a line such as "goto" or "GOVERNOR" loses bridator start
                            // too.
                            nomeriga = Regex.Replace(nomeriga, "^go", "", RegexOptions.IgnoreCase);
                            // Lines left empty, including a plain "GO" line once the word is
                            // stripped, are dropped. Every other line is joined with a newline.
                            if (!string.IsNullOrEmpty(nomeriga))
                                ca = ca + nomeriga + Environment.NewLine;
                        }
                    }
                    // The whole script is sent as one command, with a 600-second timeout.
                    SqlCommand command = new(ca, myConnection, trans);
                    command.CommandTimeout = 600;
                    // Only SqlException is caught below. Any other error, such as a failure to
                    // read the script file, leaves DoWork and reaches FineAggiornaDatabases as
                    // e.Error.
                    _ = command.ExecuteNonQuery();
                    trans.Commit();
                }
                catch (SqlException ex)
                {
                    MessageBox.Show(ex.Message.ToString(), InfoGlobali.TitoloMessaggio);
                    trans.Rollback();
                }
                myConnection.Close();
            }
        }
        /// <summary>
        /// An error from the worker is thrown again on the completing thread. Otherwise a closing
        /// message is shown.
        /// </summary>
        private void FineAggiornaDatabases(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            MessageBox.Show("Fine aggiornamento");
        }
        #endregion

        #endregion
    }
}
