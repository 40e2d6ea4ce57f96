/*
 * Serves as the view model shared by the list, run and edit controls of the query manager. It
 * loads the SQL formulas for the current licence from the provider or from the web service, and
 * filters them by name. It decodes a chosen formula into a Query, builds a text box for each
 * parameter on the run page, and runs the command against the database with those values. Results
 * go into a DataTable shown in the grid and can be exported to a ';'-separated file. Save, delete
 * and rename go through the provider, reload the list and return to the list page through ListaUC
 * and CambiaPage.
 */
using Controlli;
using GestioneQuery.Model;
using Libreria;
using LibreriaWS;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Data.SqlClient;
using System.Windows;
using System.Windows.Data;

namespace GestioneQuery.VVModel
{
    public class GestioneQueryVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Holds the last result table built by EseguiQuery; Esporta writes its rows, and it keeps
        /// the previous result until another query returns rows.
        /// </summary>
        DataTable dt;
        public event PropertyChangedEventHandler PropertyChanged;

        private int licenzauso;

        /// <summary>
        /// Navigation stack created by Page1 and passed to every CambiaPage call.
        /// </summary>
        public Stack<UserControl> ListaUC;

        DataAccess.GestioneQueryProvider provider;
        /// <summary>
        /// Grid of the run page, handed over by UCGestioneQueryGestione; EseguiQuery sets its
        /// DataContext.
        /// </summary>
        internal Controlli.DataGrid dataGrid;

        public int LicenzaUso
        {
            get { return licenzauso; }
            set
            {
                licenzauso = value;
                OnPropertyChanged(nameof(LicenzaUso));
            }
        }

        private ObservableCollection<Formule> listaformule;
        public ObservableCollection<Formule> ListaFormule
        {
            get { return listaformule; }
            set
            {
                listaformule = value;
                OnPropertyChanged(nameof(ListaFormule));
            }
        }

        private Formule documentocorrente;
        public Formule DocumentoCorrente
        {
            get { return documentocorrente; }
            set
            {
                documentocorrente = value;
                OnPropertyChanged(nameof(DocumentoCorrente));
            }
        }

        private Query querycorrente;
        public Query QueryCorrente
        {
            get { return querycorrente; }
            set
            {
                querycorrente = value;
                OnPropertyChanged(nameof(QueryCorrente));
            }
        }
        
        /// <summary>
        /// Run page control, set by its own constructor; CaricaQuery adds parameter fields to it,
        /// EseguiQuery reads them back and Esporta takes its column headings.
        /// </summary>
        public UCGestioneQueryGestione UCQuery;

        private string descrizionequeryfiltro;
        public string DescrizioneQueryFiltro
        {
            get { return descrizionequeryfiltro; } 
            set 
            { 
                descrizionequeryfiltro = value;
                // Assigning Filter again makes the view re-run ListaFormuleFiltroDati with the new
                // text.
                ListaFormuleView.Filter = ListaFormuleFiltroDati;
                OnPropertyChanged(nameof(DescrizioneQueryFiltro));
            }
        }

        public ICollectionView ListaFormuleView;
        


        public GestioneQueryVVM(DataAccess.GestioneQueryProvider provider)
        {
            this.provider = provider;
            // LicenzaUso has to be set before GetQueries, which passes it to the provider.
            LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);

            // Debug mode sets the value 9999; NuovaQuery checks for that value and then leaves a
            // new formula's licence null.
            if(Libreria.InfoGlobali.ModalitaDebug) LicenzaUso = 9999;

            GetQueries();
        }

        private bool ListaFormuleFiltroDati(object item)
        {
            Formule gp = (Formule)item;

            if (gp == null)
                return false;

            bool Show = true;

           // A null or empty filter shows every formula; otherwise the match is a case-insensitive
           // substring of Nome, so "vend" keeps "Vendite".
           if (DescrizioneQueryFiltro != null && !string.IsNullOrEmpty(DescrizioneQueryFiltro))
                Show = (gp.Nome.ToUpper().Contains(DescrizioneQueryFiltro.ToUpper()));

            return Show;
        }
        internal void Esporta()
        {
            // Nothing is exported when the grid has no rows or when SalvaFile returns null.
            if (UCQuery.dataGrid.Items.Count <= 0) return;

            string percorsofile = Libreria.Varie.SalvaFile("risultatoquery","csv");
            if (percorsofile == null) return;

            // Headings come from the grid's columns and values from dt, so both must come from the
            // same run.
            Esporta(percorsofile, UCQuery.dataGrid.Columns.Select(col => col.Header), dt);
        }

        /// <summary>
        /// Writes the result to the file: the grid's column headings, then each row of the table,
        /// separated by ';' (a null value is left empty).
        /// </summary>
        internal static void Esporta(string percorsofile, IEnumerable<object> intestazioni, DataTable dt)
        {
            // Creazione di un oggetto StreamWriter
            StreamWriter outdata = new StreamWriter(percorsofile, false);

            // Scrittura delle colonne
            outdata.Write(string.Join(";", intestazioni));
            outdata.Write(outdata.NewLine);

            // rowcount holds dt's column count and bounds the loop over each row's fields.
            int rowcount = dt.Columns.Count;

            // Scrittura dei dati
            foreach (DataRow dr in dt.Rows)
            {
                for (int j = 0; j < rowcount; j++)
                {
                    // A DBNull writes nothing, and ';' goes between fields but not after the last:
                    // a row (1, null, "x") gives 1;;x.
                    if (!Convert.IsDBNull(dr[j]))
                    {
                        outdata.Write(dr[j].ToString());
                    }
                    if (j < rowcount - 1)
                    {
                        outdata.Write(";");
                    }
                }
                outdata.Write(outdata.NewLine);
            }
            outdata.Close();
        }

        void GetQueries()
        {
            // Replaces the whole collection with the provider's SQL formulas for LicenzaUso, so
            // the view and its filter are rebuilt to follow the new instance.
            ListaFormule = provider.CaricaFormule(LicenzaUso, "SQL");

            ListaFormuleView = CollectionViewSource.GetDefaultView(ListaFormule);
            ListaFormuleView.Filter = ListaFormuleFiltroDati;
        }

        internal void GetQueriesLicenza()
        {
            // Starts a new collection and fills it from the web service instead of the provider.
            ListaFormule = new ObservableCollection<Model.Formule>();
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();

            List<LibreriaWS.WSAttivazioni.DatiFormule> listaLU = new(ws.GetFormule(LicenzaUso));

            // Keeps only SQL formulas of the current licence, sorted by Nome; the full data of
            // each one needs a second call by Id.
            foreach (var item in listaLU.Where(x => x.LicenzaUso == LicenzaUso && x.Tipo == "SQL").OrderBy(o => o.Nome))
            {
                LibreriaWS.WSAttivazioni.DatiFormule lu = ws.GetDatiFormula(item.Id);
                Model.Formule newlu = new Model.Formule();
                newlu.Tipo = lu.Tipo;
                newlu.Nome = lu.Nome;
                newlu.Data = lu.Data;
                newlu.FileAllegato = lu.FileAllegato;
                newlu.FileSecondario = lu.FileSecondario;
                newlu.LicenzaUso = lu.LicenzaUso;
                
                ListaFormule.Add(newlu);
            }
        }
        
        internal void CaricaQuery(Model.Formule item)
        {
            // DocumentoCorrente is set before decoding, so it already holds the chosen formula
            // even when reading fails.
            DocumentoCorrente = item;

            // FileAllegato holds the Query's XML as Base64 text; if reading the XML fails, a
            // message is shown and the page does not change.
            byte[] data = Convert.FromBase64String(item.FileAllegato);

            try
            {
                QueryCorrente = new Model.Query();
                XmlSerializer xSer = new XmlSerializer(typeof(Model.Query));
                MemoryStream ms = new MemoryStream(data);
                QueryCorrente = (Model.Query)xSer.Deserialize(ms);
                ms.Close();
            }
            catch (Exception)
            {
                MessageBox.Show("File non corretto");
                return;
            }

            // The parameter fields are added after this page change, into the StackParametri of
            // UCQuery.
            Libreria.InfoPage.CambiaPage<UCGestioneQueryGestione>(ListaUC, this);

            foreach (var item2 in QueryCorrente.Parametri)
            {
                UIElementCollection col = UCQuery.StackParametri.Children;
                Controlli.Label l2 = new Controlli.Label();
                l2.Content = item2.Descrizione;
                col.Add(l2);

                // Every '@' is removed from Descrizione in the model, so "@Anno" gets a box named
                // txtAnno, which EseguiQuery binds as @Anno; a name stored without '@' gives the
                // same result.
                if (item2.Descrizione.Contains("@")) item2.Descrizione = item2.Descrizione.Replace("@", "");
                UCQuery.StackParametri.Children.Add(new Controlli.TextBox() { Name = "txt" + item2.Descrizione, Width= 150 });
            }

        }

        internal void EseguiQuery()
        {
            string con_string = InfoGlobali.StringaConnessioneDB();

            SqlConnection con = new SqlConnection(con_string);
            con.Open();
            string sSql = QueryCorrente.Command;

            SqlCommand sCmd = new SqlCommand(sSql, con);

            // Each parameter's text box is found by the name txt + Descrizione among the panel's
            // children, skipping labels, and its text is bound as a string to @ + Descrizione; a
            // parameter with no matching box gets no value.
            foreach (var item in QueryCorrente.Parametri)
            {
                foreach (var item2 in UCQuery.StackParametri.Children)
                {
                    if(item2 is Controlli.TextBox)
                    {
                        Controlli.TextBox tb = item2 as Controlli.TextBox;
                        if(tb.Name == "txt" + item.Descrizione)
                        {
                            sCmd.Parameters.AddWithValue("@" + item.Descrizione, tb.Text);
                            break;
                        }
                    }
                }
            }

            // A formula whose name starts with update-, in any letter case, runs without reading
            // rows and only reports success.
            if (DocumentoCorrente.Nome.ToLower().StartsWith("update-"))
            {
                sCmd.ExecuteNonQuery();
                MessageBox.Show("Query eseguita!");
            }
            else
            {
                using (SqlDataReader sqlReader = sCmd.ExecuteReader())
                {
                    if (sqlReader != null)
                    {
                        // With no rows, only a message is shown, and dt and the grid keep their
                        // previous content.
                        if (sqlReader.HasRows)
                        {
                            DataTable tbSchema = sqlReader.GetSchemaTable();
                            dt = new DataTable();
                            List<DataColumn> lsColumna = new List<DataColumn>();

                            if (tbSchema != null)
                            {
                                // Each schema row describes one result column; its name, .NET type
                                // and its unique, null and auto-increment flags are copied to a
                                // DataColumn.
                                foreach (DataRow drSchema in tbSchema.Rows)
                                {
                                    string columnName = System.Convert.ToString(drSchema["ColumnName"]);
                                    DataColumn column = new DataColumn(columnName, (Type)(drSchema["DataType"]));
                                    column.Unique = (bool)drSchema["IsUnique"];
                                    column.AllowDBNull = (bool)drSchema["AllowDBNull"];
                                    column.AutoIncrement = (bool)drSchema["IsAutoIncrement"];
                                    lsColumna.Add(column);
                                    dt.Columns.Add(column);
                                }
                            }

                            // Leer las filas y reflejar los datos en el objeto DataTable
                            while (sqlReader.Read())
                            {
                                DataRow dataRow = dt.NewRow();
                                // Values are copied by position, matching the column order taken
                                // from the schema.
                                for (int i = 0; i < lsColumna.Count; i++)
                                {
                                    dataRow[lsColumna[i]] = sqlReader[i];
                                }
                                dt.Rows.Add(dataRow);
                            }
                            dataGrid.DataContext = dt.DefaultView;
                        }
                        else MessageBox.Show("Query eseguita!");
                    }
                }
            }

            

            con.Close();
        }


        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void NuovaQuery()
        {
            int? lu = null;
            // In debug mode (LicenzaUso 9999) the new formula gets a null licence; otherwise it
            // takes the current one.
            if (LicenzaUso != 9999) lu = LicenzaUso;

            QueryCorrente = new Model.Query();
            DocumentoCorrente = new Formule()
            {
                Tipo = "SQL",
                LicenzaUso = lu
            };

            Libreria.InfoPage.CambiaPage<UCGestioneQueryModifica>(ListaUC, this);
        }

        internal void Modifica()
        {
            Libreria.InfoPage.CambiaPage<UCGestioneQueryModifica>(ListaUC, this);
        }

        internal void EsciPage()
        {
            Libreria.InfoPage.CambiaPage<UCGestioneQuery>(ListaUC, this);
        }

        internal void AggiornaQuery()
        {
            // Both the formula name and the command text must be filled in; after saving, the list
            // is reloaded so the change shows.
            if(string.IsNullOrEmpty(DocumentoCorrente.Nome) || string.IsNullOrEmpty(QueryCorrente.Command))
            {
                MessageBox.Show("Completare i dati!",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            provider.AggiornaQuery(DocumentoCorrente, QueryCorrente);
            GetQueries();
            EsciPage();
        }

        internal void CancellaQuery()
        {
            // The dialog defaults to No, and only a Yes answer goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaFormula(DocumentoCorrente);
            GetQueries();
            EsciPage();
        }
        internal void RinominaQuery()
        {
            InputBox ib = new InputBox("Imposta il nome");
            ib.Valore = DocumentoCorrente.Nome;
            ib.ShowDialog();
            // An empty name or an unchanged one ends the rename without asking.
            if (string.IsNullOrEmpty(ib.ValoreStringa) || ib.ValoreStringa == DocumentoCorrente.Nome) return;
            if (MessageBox.Show("Confermi la modifica del nome?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Renaming deletes the stored formula and saves it again under the new name, with Id
            // cleared to 0, together with the current query.
            provider.CancellaFormula(DocumentoCorrente);
            DocumentoCorrente.Nome = ib.ValoreStringa;
            DocumentoCorrente.Id = 0;
            provider.AggiornaQuery(DocumentoCorrente, QueryCorrente);
            GetQueries();
            EsciPage();
        }
    }
}
