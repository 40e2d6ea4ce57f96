/*
 * Hosts a WPF view whose buttons call the view-model's RicalcoloProvvigioni and ChiudiPagina
 * methods. The same view-model is the DataContext, so the bound controls and those methods share
 * its state.
 */
using Controlli;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Provvigioni
{
    public partial class UCProvvigioniRicalcolo : UserControl
    {
        ProvvigioniVVM model = null;

        public UCProvvigioniRicalcolo()
        {
        }

        /// <summary>
        /// Loads the XAML before setting DataContext, so the bindings it declares resolve against
        /// the view-model passed in.
        /// </summary>
        public UCProvvigioniRicalcolo(ProvvigioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbAgente.Focus();
        }

        private void btnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloProvvigioni();
        }
    }
}
