/*
 * List screen for saved declarations: its buttons reload the list, print it, delete declarations
 * and go back. Each one forwards straight to the view-model with no check or confirmation here.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCElencoDichiarazioni.xaml
    /// </summary>
    public partial class UCElencoDichiarazioni : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCElencoDichiarazioni(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// This constructor skips InitializeComponent, so the XAML controls are not built and model
        /// stays null.
        /// </summary>
        public UCElencoDichiarazioni()
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAcquisizioni();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElencoDichiarazioni();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.CancellaDichiarazioni();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.GetElencoDichiarazioni();

        }
    }
}
