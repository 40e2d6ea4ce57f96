/*
 * Code-behind for a WPF user control that passes a mouse-selected Quadrosyesteri row to the
 * DichiarazioniAnnualiVVM held in model. It sets that row as QuadroSyEsteroCorrente and sets
 * NuovoSyEstero to true, so model must be assigned before the event fires.
 */
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;
using System.Windows;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Interaction logic for UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {

        public DichiarazioniAnnualiVVM model { get; set; }

        public UCQuadroSY()
        {
            InitializeComponent();
        }

        private void selezionaDato(object sender, MouseButtonEventArgs e)
        {
            ListView lv = sender as ListView;
            if(lv != null)
            {
               Quadrosyesteri quadro = lv.SelectedItem as Quadrosyesteri;
                // If nothing is selected, or the item is not a Quadrosyesteri, the model is left
                // untouched.
                if (quadro != null)
                {
                    model.QuadroSyEsteroCorrente = quadro;
                    model.NuovoSyEstero = true;
                }
            }
        }
    }
}
