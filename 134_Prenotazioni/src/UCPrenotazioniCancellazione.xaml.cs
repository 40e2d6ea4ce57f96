/*
 * Handles the cancellation screen's penalties through the shared PrenotazioniVVM. A new penalty
 * starts with document type "RF" and swPdf set to false. The chkPdf box starts hidden, and it is
 * shown again only when the type-combo handler's conditions all hold.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Prenotazioni.VVModel;
using Main;
using Controlli;
using Prenotazioni.Model;
using Libreria.GestioneTabelle;
using Libreria;
using LibreriaWS;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniCancellazione.xaml
    /// </summary>
    public partial class UCPrenotazioniCancellazione : UserControl
    {
        private PrenotazioniVVM model;

        public UCPrenotazioniCancellazione(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The PDF box starts hidden and is shown only by the selection handler below.
            chkPdf.Visibility = Visibility.Hidden;
        }

        private void btnNuovaPenale_Click(object sender, RoutedEventArgs e)
        {
            // A blank Penale replaces the current one, and editing is enabled. Its type is preset
            // to "RF" and the PDF flag is cleared, so every new penalty starts from the same
            // defaults.
            model.PenaleCorrente = new Penale();
            model.swPenaleAbilitata = true;
            model.PenaleCorrente.TipoDocumento = "RF";
            model.swPdf = false;
            cmbTipoPenale.Focus();
        }

        private void btnStampaPenale_Click(object sender, RoutedEventArgs e)
        {
            model.StampaPenale();
        }

        private void cmbTipoAcconto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The box is hidden first on every change and then made visible only if each test
            // passes, so a previous state never carries over.
            chkPdf.Visibility = Visibility.Hidden;
            // All three must hold: type "RF", controlloattivazionemodulo(81, today) true, and Id
            // 0. A penalty with Id 5, for example, keeps the box hidden.
            if (model.PenaleCorrente.TipoDocumento == "RF" && Libreria.Varie.controlloattivazionemodulo(81, DateTime.Today) == true && model.PenaleCorrente.Id == 0)
                chkPdf.Visibility = Visibility.Visible;

        }
    }
}
