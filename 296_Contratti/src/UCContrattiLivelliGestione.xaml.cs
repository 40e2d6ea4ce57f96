/*
 * Code-behind for editing one level, on the shared ContrattiVVM. Adding an element first calls
 * AggiornaLivello, works out the next progressive number and opens WPFLivelliElementi as a modal
 * dialog with TipoOperazione 1. Removing an element opens the same dialog with TipoOperazione 2,
 * after CaricaElementiLivello.
 */
using Contratti.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiLivelliGestione.xaml
    /// </summary>
    public partial class UCContrattiLivelliGestione : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiLivelliGestione()
        {
        }

        public UCContrattiLivelliGestione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageLivelliGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiLivelli();
        }

        private void btnNuovoelemento_Click(object sender, RoutedEventArgs e)
        {
            // When AggiornaLivello returns false, nothing further happens and no dialog opens.
            if(!model.AggiornaLivello()) return;
            int np = 1;
            // The next number is the highest Progressivo plus one, not the count: progressives 1,
            // 2 and 5 give 6, and an empty list gives 1.
            if (model.ListaLivelliElementi.Count() != 0) np = model.ListaLivelliElementi.OrderByDescending(x => x.Progressivo).First().Progressivo + 1;
            WPFLivelliElementi livgest = new WPFLivelliElementi(model);
            livgest.TipoOperazione = 1;
            model.CaricaElementiLivelli();
            // In the default unchecked context the cast keeps only the low byte, so an np of 256
            // becomes 0.
            model.ElementoProgressivo = (byte)np;
            livgest.ShowDialog();
 
        }

        private void btnToglielemento_Click(object sender, RoutedEventArgs e)
        {
            WPFLivelliElementi livgest = new WPFLivelliElementi(model);
            livgest.TipoOperazione = 2;
            model.CaricaElementiLivello();
            livgest.ShowDialog();
        }
    }
}
