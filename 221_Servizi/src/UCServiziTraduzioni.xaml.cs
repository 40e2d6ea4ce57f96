/*
 * A WPF editor for the translations of the view model's ServizioCorrente. The buttons pass add,
 * update, delete and exit to the view model. A double-click on the list makes that translation
 * current and opens it for editing.
 */
using Controlli;
using Servizi.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Servizi
{        
    public partial class UCServiziTraduzioni : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziTraduzioni()
        {
            InitializeComponent();
        }
        public UCServiziTraduzioni(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When the service has no translations yet, a blank Traduzioni linked to the service's
            // Id becomes current, so the form starts with an entry. Otherwise TraduzioneCorrente
            // is left as it was.
            if (model.ServizioCorrente.ListaTraduzioni.Count() == 0)
            {
                model.TraduzioneCorrente = new Servizi.Model.Traduzioni();
                model.TraduzioneCorrente.IdArticoli = model.ServizioCorrente.Id;
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // Focus moves to the language combo, the first field of a new translation.
            model.AggiungiTraduzione();
            cmbLingua.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Unlike the package screen, there is no null guard on the current item here. The view
            // model's own checks apply.
            model.AggiornaTraduzione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaTraduzione();
        }        

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void lstTraduzioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstTraduzioni.SelectedItem == null) return;
            // The as cast leaves TraduzioneCorrente null if the selected item is not a Traduzioni.
            model.TraduzioneCorrente = lstTraduzioni.SelectedItem as Servizi.Model.Traduzioni;
            model.ModificaTraduzione();
            txtDescrizione.Focus();
        }     
    }
}
