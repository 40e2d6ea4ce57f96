/*
 * Routes each button click of this control to a call on the shared StampaCassaVVM view model,
 * which is also the data context for the XAML bindings. The control keeps no state beyond that
 * reference. Its one action not passed to the model closes the page named "StampaCassa" through
 * InfoGlobali.
 */
using Database;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Service;
using StampaCassa.Class;
using StampaCassa.Model;
using StampaCassa.VVModel;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;

namespace StampaCassa
{
    /// <summary>
    /// Logica di interazione per UCStampaCassa.xaml
    /// </summary>
    public partial class UCStampaCassa : UserControl
    {
        private StampaCassaVVM model = null;
        public UCStampaCassa()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Takes the view model built by the host page, so this control and any other view given
        /// the same instance read and change one shared state.
        /// </summary>
        public UCStampaCassa(StampaCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaCorrispettivi();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.SvuotaCausali();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("StampaCassa");
        }

        private void btnChiusuraRC_Click(object sender, RoutedEventArgs e)
        {
            model.ChiusuraRC();
        }

        private void btnRapportoRC_Click(object sender, RoutedEventArgs e)
        {
            model.RapportoRC();
        }
    }
}
