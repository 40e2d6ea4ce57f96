/*
 * Code-behind for the bill screen, bound to the shared view model. Double clicks pick a detail row
 * or edit the discount, buttons preview or print the document, and import imports tab-separated
 * gift-list lines as deposits. The PDF checkbox and email box are shown only for new RF documents
 * while module 81 is active.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using MatrimoniEventi.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.IO;

namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniConto.xaml
    /// </summary>
    public partial class UCMatrimoniConto : UserControl
    {
        MatrimoniEventiVVM model;
        public UCMatrimoniConto(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }
        public UCMatrimoniConto()
        {
        }
        private void ModificaRigo(object sender, MouseButtonEventArgs e)
        {
            System.Windows.Controls.ListView lv = sender as System.Windows.Controls.ListView;
            var riga = lv.SelectedItem as MatrimoniEventi.Model.Cassadettaglio;
            if (riga != null)
            {
                model.DettaglioCorrente = riga;
                model.swAbilitaDettaglio = true; ;
            }

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.CambiaPage<UCMatrimoniEventiGestione>(model.ListaUC, model);

        }

        private void AnteprimaDocumento(object sender, RoutedEventArgs e)
        {
            // Preview is allowed only for FT documents. It passes true as the second argument,
            // where printing passes false.
            if (model.CassaCorrente.TipoDocumento != "FT")
            {
                MessageBox.Show("Impossibile stampare l'anteprima per questo tipo di documento");
            }
            else
                model.StampaDocumento(true, true);
        }

        private void Stampa(object sender, RoutedEventArgs e)
        {
            // The checks run in order: other settling documents, then document type, then payment
            // type. The first one that fails shows its message and stops before anything is
            // printed.
            if (model.CheckSaldi() == false)
            {
                MessageBox.Show("Impossibile stampare il documento. Presenza di altri documenti a saldo da convertire in acconto");
                return;
            }

            if (model.CassaCorrente.TipoDocumento == null)
            {
                MessageBox.Show("Inserire il tipo di documento");
                return;
            }
            if (!model.IdIncassoContoCorrente.HasValue)
            { 
                MessageBox.Show("Inserire il tipo di incasso");
                return;

            }
            // The wait cursor covers only the print call. Balances are refreshed after it.
            Mouse.OverrideCursor = Cursors.Wait;
            model.StampaDocumento(true, false);
            Mouse.OverrideCursor = Cursors.Arrow;

            model.AggiornaSaldi();
        }

        private void importazione(object sender, RoutedEventArgs e)
        {
            // Only the first picked file is used. An empty path stops the import before the
            // gift-list dialog opens.
            var rr = Varie.SceltaFile().First();

            if (string.IsNullOrEmpty(rr))
                return;

            if (model.DatiListaNozze == null)
                model.DatiListaNozze = new MatrimoniEventi.Model.DatiListaNozze();

            WPFListaNozze lista = new WPFListaNozze(model.DatiListaNozze);
            lista.ShowDialog();

            string[] allLines = File.ReadAllLines(rr);

            foreach (string line in allLines)
            {
                // Blank lines and any line containing the header text ID EVENTO are skipped. Every
                // other line is split on tabs and passed whole to CreaAcconto, one call per line.
                if (!string.IsNullOrEmpty(line.Trim()) && !line.Contains("ID EVENTO"))
                {
                    string[] par = line.Split('\t');
                    model.CreaAcconto(par);
                }

            }
        }




        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {

            int idana = 0;
            if (!model.CassaCorrente.IdAnagraficaIntestatario.IsNullOrZero())
                idana = (int)model.CassaCorrente.IdAnagraficaIntestatario;

            // The email is filled from the holder's registry record only when PDF is requested, no
            // email is set yet and the holder id is nonzero. An address already typed is kept.
            if (model.swPdf && string.IsNullOrEmpty(model.EmailPdf) && !idana.IsNullOrZero())
            {
               
                var anag = GestioneAnagraficaProvider.GetAnagraficaStampa(idana);
                model.EmailPdf = anag.IndirizzoEmail;

            }


        }
        private void cmbTipoAcconto_SelectionChanged(object sender, ElementoEventArgs e)
        {
            // The three PDF controls are hidden first, so any other document type or an already
            // saved document (Id not 0) leaves them hidden.
            chkPdf.Visibility = Visibility.Hidden;
            lblEmail.Visibility = Visibility.Hidden;
            txtEmail.Visibility = Visibility.Hidden;

            if (model.CassaCorrente.TipoDocumento == "RF" &&
                Varie.controlloattivazionemodulo(81, DateTime.Today) == true &&
                model.CassaCorrente.Id == 0)
            {

                chkPdf.Visibility = Visibility.Visible;
                lblEmail.Visibility = Visibility.Visible;
                txtEmail.Visibility = Visibility.Visible;
            }


        }

        private void ImpostaSconto(object sender, MouseButtonEventArgs e)
        {
            // On confirm, the entered decimal replaces the event's discount and AggiornaEvento is
            // called. On cancel, nothing changes.
            InputBox tl = new InputBox("Sconto", model.EventoCorrente.Sconto, TipoTexbox.Decimali, 9);

            if (tl.ShowDialog())
            {

                model.EventoCorrente.Sconto = tl.ValoreDecimale;
                model.AggiornaEvento();

            }

        }
    }
}
