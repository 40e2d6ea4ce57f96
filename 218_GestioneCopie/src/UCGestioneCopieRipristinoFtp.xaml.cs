/*
 * Code-behind for the FTP restore panel, bound to the shared GestioneCopieVVM. Privileged users
 * (LicenzaUso "9999" or debug mode) see the licence, client and date columns and a delete button,
 * and can name entries through checkboxes. Other users must pass a password prompt before the file
 * list is loaded. Esegui runs EseguiRipristinoFtp on a BackgroundWorker, as the local restore
 * does.
 */
using GestioneAnagrafica;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneCopie.VVModel;
using System.IO.Compression;

namespace GestioneCopie
{
    /// <summary>
    /// Interaction logic for UCGestioneCopieRipristinoFtp.xaml
    /// </summary>
    public partial class UCGestioneCopieRipristinoFtp : UserControl
    {
        GestioneCopieVVM model = null;

        public UCGestioneCopieRipristinoFtp(GestioneCopieVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Columns are hidden by setting their width to zero, not by removing them.
            if (!(InfoGlobali.LicenzaUso == "9999") && !InfoGlobali.ModalitaDebug)
            {
                colonnaLicenzaUso.Width = 0;
                colonnaNomeCliente.Width = 0;
                colonnaData.Width = 0;
            }

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        System.ComponentModel.BackgroundWorker _worker;
        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            // Same guard as the local restore: privileged users cannot restore a selected "DB"
            // without a NomeDestinazione.
            if ((((InfoGlobali.LicenzaUso == "9999") || InfoGlobali.ModalitaDebug) && model.ListaDatabase.FirstOrDefault(x => x.Nome.ToUpper() == "DB" && x.Selezionato) != null) &&
                string.IsNullOrWhiteSpace(model.NomeDestinazione))
            {
                MessageBox.Show("ATTENZIONE! Ripristino di DB!");
                return;
            }

            _worker = new System.ComponentModel.BackgroundWorker();

            _worker.DoWork += delegate (object s, System.ComponentModel.DoWorkEventArgs args)
            {
                model.EseguiRipristinoFtp();
            };
            _worker.RunWorkerCompleted += delegate (object s, System.ComponentModel.RunWorkerCompletedEventArgs args)
            {
                model.Abilitato = true;
                model.AggiornaDatabaseRipristinato();
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Privileged users skip the password prompt. A cancelled or unsuccessful prompt leaves
            // the list unchanged.
            if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "9999")
            {
                WPFInputPassword inputPassword = new WPFInputPassword("", "O");
                inputPassword.ShowDialog();
                if (inputPassword.DialogResult != true)
                    return;
            }

            model.GetFilezbk();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (InfoGlobali.LicenzaUso == "9999" || InfoGlobali.ModalitaDebug)
                btnCancella.Visibility = Visibility.Visible;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // Runs synchronously on the UI thread, with no Abilitato toggle around it.
            model.EseguiCancellazioneFtp();
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            if (InfoGlobali.LicenzaUso == "9999" || InfoGlobali.ModalitaDebug)
            {
                System.Windows.Controls.CheckBox c = sender as System.Windows.Controls.CheckBox;
                // Only checking calls ImpostaNome, passing the integer stored in the checkbox Tag;
                // unchecking does nothing.
                if (c.IsChecked == true)
                    model.ImpostaNome((int)c.Tag);
            }
        }
    }
}
