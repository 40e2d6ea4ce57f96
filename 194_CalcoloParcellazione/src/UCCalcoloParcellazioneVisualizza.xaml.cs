/*
 * Shows one fee or invoice from the shared view model; TipoVisualizzazione decides both the title
 * and where exit returns. From here the single document can be printed, and AggiungiMovimento can
 * be called on the model.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel.DataAnnotations;
using Microsoft.EntityFrameworkCore;

namespace CalcoloParcellazione
{
    public partial class UCCalcoloParcellazioneVisualizza : UserControl
    {
        CalcoloParcellazioneVVM model = null;

        public UCCalcoloParcellazioneVisualizza()
        {
            this.InitializeComponent();
        }

        public UCCalcoloParcellazioneVisualizza(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // Only the exact value "P" counts as a fee; any other value, null included, is treated
            // as an invoice.
            if (model.TipoVisualizzazione == "P")
                this.txtDocumento.Text = "Visualizzazione dati Parcella";
            else
                this.txtDocumento.Text = "Visualizzazione dati Fattura";
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            if(model.TipoVisualizzazione == "P")
                model.GestioneParcelle();
            else
                model.GestioneFatture();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Marks only the fee whose Id equals the current one and clears every other mark in
            // InfoParcelle before StampaParcella runs without arguments.
            foreach(var info in model.InfoParcelle)
            {
                info.Selezionata = false;
                if (info.Id == model.ParcellaCorrente.Id)
                    info.Selezionata = true;
            }
            model.StampaParcella();
        }

        private void Aggiungi_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiMovimento();
        }
    }
}
