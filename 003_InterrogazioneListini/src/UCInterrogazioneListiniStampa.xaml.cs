/*
 * Print-options control that sits on top of the same view-model: exit pops it from the
 * view-model's control stack. Both print buttons call one print routine and choose between labels
 * and price lists through a flag set just before the call. Choosing a customer presets the first
 * sales price list from that customer's own list.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using InterrogazioneListini.Model;
using InterrogazioneListini.VVModel;
using Microsoft.EntityFrameworkCore;
using Libreria;

namespace InterrogazioneListini
{
    /// <summary>
    /// Logica di interazione per UCInterrogazioneListiniStampa.xaml
    /// </summary>
    public partial class UCInterrogazioneListiniStampa : UserControl
    {
        private InterrogazioneListiniVVM model = null;

        /// <summary>
        /// This constructor does not call InitializeComponent and leaves the model null; only the
        /// constructor below wires the control to a view-model.
        /// </summary>
        public UCInterrogazioneListiniStampa()
        {
        }

        public UCInterrogazioneListiniStampa( InterrogazioneListiniVVM model )
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void Cliente_LostFocus(object sender, RoutedEventArgs e)
        {
            // The customer is found by id. If its sales price list is null or zero, all four list
            // selections stay as they were. Otherwise list 01 becomes that list and 02 to 04 are
            // cleared. For example, a customer with list 5 gives list 01 = the entry with Id 5,
            // and 02, 03 and 04 = null.
            if (model.IdClienteStampa != null)
            {
                int? idlistino = model.ListaClienti.First(x => x.Id == model.IdClienteStampa).IdListinoVendita;
                if (!FunzioniNumeriche.IsNullOrZero(idlistino))
                {
                    model.ListinoVendita01 = model.ListaListiniVendita.First(x => x.Id == idlistino);
                    model.ListinoVendita02 = null;
                    model.ListinoVendita03 = null;
                    model.ListinoVendita04 = null;
                }
            }
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The flag lives on the shared view-model, so each button sets it again before
            // printing and a value from an earlier run cannot carry over.
            model.swStampaEtichette = false;
            model.StampaListini();
        }

        private void btnEtichette_Click(object sender, RoutedEventArgs e)
        {
            model.swStampaEtichette = true;
            model.StampaListini();
        }

    }

}
