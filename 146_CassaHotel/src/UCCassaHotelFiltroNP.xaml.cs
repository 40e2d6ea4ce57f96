/*
 * Selection screen over the shared view model's ContiDifferitiCorrente.ListaConti, with tick boxes
 * set through select all and deselect all. Confirm and associate both require at least one ticked
 * account before they call ConfermaSelezioneNP or AssociaOspiteNP. The list action needs only a
 * non-empty list, whatever is ticked, before it calls ElencoNonPagato. Exit returns through the
 * model's control stack.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CassaHotel.Model;
using CassaHotel.Stampe;
using CassaHotel.VVModel;
using Libreria;
using LibreriaHotel.HotelFD;

namespace CassaHotel
{
    /// <summary>
    /// Interaction logic for UCCassaHotelFiltroNP.xaml
    /// </summary>
    public partial class UCCassaHotelFiltroNP : UserControl
    {
        private CassaHotelVVM model = null;

        public UCCassaHotelFiltroNP()
        {
            InitializeComponent();
        }

        public UCCassaHotelFiltroNP(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // EsciPage receives the control stack that Page1 seeded with the first screen.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione) == 0)
            {
                return;
            }
            model.ConfermaSelezioneNP();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente != null)
            {
                foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti)
                {
                    conto.Selezione = true;
                }
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente != null)
            {
                foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti)
                {
                    conto.Selezione = false;
                }
            }
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            // Unlike confirm and associate, this ignores ticks, so any non-empty list is enough.
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.ListaConti == null || model.ContiDifferitiCorrente.ListaConti.Count() == 0)
            {
                return;
            }
            model.ElencoNonPagato();
        }

        private void btnAssocia_Click(object sender, RoutedEventArgs e)
        {
            // Same guard as confirm: at least one account must be ticked.
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione) == 0)
            {
                return;
            }
            model.AssociaOspiteNP();
        }
    }
}
