/*
 * Code-behind for a WPF control that, on a mouse event from a list, makes the selected
 * Quadrosyesteri entry current in the view model and sets NuovoSyEstero.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace DichiarazioniAnnuali.Anno2024
{
    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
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

            System.Windows.Controls.ListView list = sender as System.Windows.Controls.ListView;
            // Both checks skip silently when the sender is not a ListView or the selection is not
            // a Quadrosyesteri, so the model changes only for a matching entry.
            if (list != null)
            {
                Quadrosyesteri daCancellare = list.SelectedItem as Quadrosyesteri;
                if (daCancellare != null)
                {
                    model.QuadroSyEsteroCorrente = daCancellare;
                    model.NuovoSyEstero = true;
                }
            }
        }
    }
}
