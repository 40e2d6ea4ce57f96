/*
 * Edit control for one profile of the current union, bound to the shared SindacatiVVM so its
 * commands act on ProfiloCorrente; Esci goes back through the navigation stack.
 */
using Libreria;
using Sindacati.VVModel;

using System.Windows;
using System.Windows.Controls;

namespace Sindacati
{
    /// <summary>
    /// Logica di interazione per UCSindacatiGestioneProfilo.xaml
    /// </summary>
    public partial class UCSindacatiGestioneProfilo : UserControl
    {              
        private SindacatiVVM model = null;

        public UCSindacatiGestioneProfilo() { }

        public UCSindacatiGestioneProfilo(SindacatiVVM model)
        {
            InitializeComponent();

            this.model = model;            

            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneProfilo();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // A fresh profile has Id 0 and TipoCalcolo 0, so the delete command stays disabled
            // until it is saved.
            model.ProfiloCorrente = new Model.SindacatiProfili();           
            txtDescrizione.Focus();
        }
    }
}
