/*
 * Print screen for the older layout: the print button goes to the view-model's Stampa and exit
 * goes to EsciPageStampe, with the view-model as DataContext.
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
    /// Logica di interazione per UCDichiarazioniAnnualiStampe.xaml
    /// </summary>
    public partial class UCDichiarazioniAnnualiStampe : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCDichiarazioniAnnualiStampe()
        {
            InitializeComponent();
        }
        public UCDichiarazioniAnnualiStampe(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens unless at least one of the CUD, 770 or CU print switches is set, so
            // an empty selection prints nothing and shows no message.
            if (model.swCUDStampa || model.sw770Stampa || model.swCUStampa)
                model.Stampa();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampe();
        }
    }
}
