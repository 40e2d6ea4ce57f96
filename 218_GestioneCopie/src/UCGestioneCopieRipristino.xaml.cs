/*
 * Code-behind for the restore panel, bound to the shared GestioneCopieVVM. The user picks a
 * folder, and GetFilebak fills model.ListaDatabase from it. Esegui validates the selection and, in
 * debug mode, asks for missing licences. It then runs EseguiRipristino on a BackgroundWorker and
 * calls AggiornaDatabaseRipristinato when done. Debug mode also shows a source field whose lost
 * focus installs a filter over the list. A right click on Esegui can append "System" entries found
 * in PercorsoCopie after a password prompt.
 */
using GestioneAnagrafica;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using GestioneCopie.VVModel;
using System.IO.Compression;

namespace GestioneCopie
{
    /// <summary>
    /// Interaction logic for UCGestioneCopieRipristino.xaml
    /// </summary>
    public partial class UCGestioneCopieRipristino : UserControl
    {
        GestioneCopieVVM model = null;

        public UCGestioneCopieRipristino(GestioneCopieVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // lblOrigine and txtOrigine are revealed only in debug mode; otherwise they keep the
            // visibility set in the XAML.
            if (InfoGlobali.ModalitaDebug)
            {
                lblOrigine.Visibility = Visibility.Visible;
                txtOrigine.Visibility = Visibility.Visible;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        private void btnDirectory_Click(object sender, RoutedEventArgs e)
        {
            // The folder is chosen first so that GetFilebak lists the backups found there. The
            // list then scrolls to its first row, a step skipped when the list is empty because
            // Items[0] would throw.
            model.SceltaDirectory();
            model.GetFilebak();
            if (listView1.Items.Count > 0)
                listView1.ScrollIntoView(listView1.Items[0]);
            listView1.UpdateLayout();
        }

        System.ComponentModel.BackgroundWorker _worker;

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            // This guard applies only when LicenzaUso is "9999" or debug mode is on. In that case,
            // a selected database named "DB" in any casing with a blank NomeDestinazione refuses
            // the restore. Other users pass this check.
            if ((((InfoGlobali.LicenzaUso == "9999") || InfoGlobali.ModalitaDebug) && model.ListaDatabase.FirstOrDefault(x => x.Nome.ToUpper() == "DB" && x.Selezionato) != null) &&
                string.IsNullOrWhiteSpace(model.NomeDestinazione) )
            {
                MessageBox.Show("ATTENZIONE! Ripristino di DB!");
                return;
            }
            
            if (InfoGlobali.ModalitaDebug)
            {
                foreach (Model.Database db in model.ListaDatabase.Where(x => x.Selezionato == true))
                {
                    string licenza = db.LicenzaUso;
                    // Each selected database without a licence gets a prompt. Cancelling (Valore
                    // null) aborts the whole restore, though licences already typed for earlier
                    // databases stay set.
                    if (string.IsNullOrEmpty(licenza))
                    {
                        Controlli.InputBox inputBox = new InputBox("Licenza d'uso database " + db.Nome);
                        inputBox.ShowDialog();

                        if (inputBox.Valore == null)
                            return;
                        db.LicenzaUso = inputBox.ValoreStringa;
                    }
                }
            }

            _worker = new System.ComponentModel.BackgroundWorker();

            _worker.DoWork += delegate (object s, System.ComponentModel.DoWorkEventArgs args)
            {
                model.EseguiRipristino();
            };
            _worker.RunWorkerCompleted += delegate (object s, System.ComponentModel.RunWorkerCompletedEventArgs args)
            {
                model.Abilitato = true;
                // Completion runs on the UI thread and re-enables the panel before the model
                // refreshes the restored databases.
                model.AggiornaDatabaseRipristinato();
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void GridViewColumn_Opened(object sender, RoutedEventArgs e)
        {
            if (listView1.SelectedItem != null)
                Console.WriteLine(((Model.Database)listView1.SelectedItem).Nome);
        }

        private void txtOrigine_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ListaDatabase == null || model.ListaDatabase.Count() == 0)
                return;

            // The default view is the one WPF shares among bindings of the same collection, so the
            // filter also changes the displayed list. A missing or empty list is skipped.
            model.ListaDatabaseView = CollectionViewSource.GetDefaultView(model.ListaDatabase);

            model.ListaDatabaseView.Filter = new Predicate<object>(model.ListaDatabaseFiltro);
        }

        private void btnEsegui_MouseRightButtonUp(object sender, MouseButtonEventArgs e)
        {
            // An existing "System" entry in any casing stops the handler, so repeated right clicks
            // add no duplicates.
            if (model.ListaDatabase.FirstOrDefault(x => x.Nome.ToUpper() == "SYSTEM") != null)
                return;

            GestioneAnagrafica.WPFInputPassword inputpassword = new WPFInputPassword("", "");
            inputpassword.ShowDialog();
            if (inputpassword.DialogResult != true)
                return;

            string filezipsystem;

            // The .zbk file becomes a compressed entry and the .bak file below becomes an
            // uncompressed one. If both exist, two unselected "System" rows are added, each with
            // the file length as size and the last-write day as date.
            filezipsystem = model.PercorsoCopie + @"\ZENRELOR_System.zbk";
            if (System.IO.File.Exists(filezipsystem))
            {
                System.IO.FileInfo f = new System.IO.FileInfo(filezipsystem);
                model.ListaDatabase.Add(new Model.Database
                {
                    Nome = "System",
                    Compresso = true,
                    Selezionato = false,
                    Completato = false,
                    Dimensione = (int)f.Length,
                    Data = f.LastWriteTime.Date
                });
            }

            filezipsystem = model.PercorsoCopie + @"\ZENRELOR_System.bak";
            if (System.IO.File.Exists(filezipsystem))
            {
                System.IO.FileInfo f = new System.IO.FileInfo(filezipsystem);
                model.ListaDatabase.Add(new Model.Database
                {
                    Nome = "System",
                    Compresso = false,
                    Selezionato = false,
                    Completato = false,
                    Dimensione = (int)f.Length,
                    Data = f.LastWriteTime.Date
                });
            }
        }
    }
}
