/*
 * Drives the check-in screen over a shared ArriviVVM: the view model is bound as DataContext, and
 * the buttons forward selection, confirmation and per-guest document actions to it. The document
 * button reads the guest's component id from its Tag. It then either shows the stored document or
 * captures a new one through the webcam dialog, which returns a base64 PDF. Afterwards it swaps
 * the guest's icon to reflect whether a document now exists.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Arrivi.VVModel;
using Libreria;

namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per UCArriviCheckin.xaml
    /// </summary>
    public partial class UCArriviCheckin : UserControl
    {
        ArriviVVM model = null;
        public UCArriviCheckin()
        {
        }


        public UCArriviCheckin(ArriviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            InfoPage.ImpostaDimensioniSchermo(this);
        }

        /// <summary>
        /// Clears every booking's selection flag before leaving, so the next visit starts with
        /// nothing selected; swesterno picks between refreshing the main pages and closing the
        /// "Arrivi" page, or stepping back through ListaUC.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.Prenotazioni p in model.ListaPrenotazioni)
                p.swSelezionato = false;

            if(model.swesterno)
            {
                Main.MainWindow.RefreshPages();
                InfoGlobali.ChiudiPagina("Arrivi");
            }
            else
            {
                InfoPage.EsciPage(model.ListaUC);
            }

        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaEntrataOspiti();
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutti(false);
        }

        private void btnTutto_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaTutti(true);
        }

        /// <summary>
        /// ComponenteCorrente is set before any branch because MostraDocumento, SalvaDocumento and
        /// the icon update all work on it.
        /// </summary>
        private void btnDoc_Click(object sender, RoutedEventArgs e)
        {
            //Pulsante del documento
            int idcomponente = (int)(sender as Button).Tag;
            model.ComponenteCorrente = model.ListaComponenti.FirstOrDefault(x => x.Id == idcomponente);
            if (model.EsisteDocumento(idcomponente))
            {
                if (model.ComponenteCorrente == null) return;
              
                model.MostraDocumento();
            }
            else
            {
                WpfAcquisizioneImmagini w = new WpfAcquisizioneImmagini();
                // The dialog returns null on cancel and a base64 PDF on save, so the empty check
                // keeps a cancelled capture from being saved.
                string pdf = w.ShowDialog();
                if (!String.IsNullOrEmpty(pdf))
                    model.SalvaDocumento(pdf);
            }
            // The check is repeated after the dialog so the icon follows the real outcome: tessera
            // when a document is stored, camera when none is.
            if (model.EsisteDocumento(model.ComponenteCorrente.Id))
                model.ComponenteCorrente.Source = "/Arrivi;component/Images/tessera.png";
            else
                model.ComponenteCorrente.Source = "/Arrivi;component/Images/camera.png";
        }
    }
}
