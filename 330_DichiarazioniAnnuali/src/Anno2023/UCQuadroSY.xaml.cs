/*
 * Code-behind for a WPF user control that, on a mouse event from a list, passes the selected
 * Quadrosyesteri record to the view model in model and sets NuovoSyEstero.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Model = DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {
        public DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSY()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The model changes only when the sender is a ListView and its selected item is a
        /// Quadrosyesteri; in every other case it stays as it was.
        /// </summary>
        private void selezionaDato(object sender, MouseButtonEventArgs e)
        {
            ListView l = sender as ListView;
            if( l!=null)
            {
                Model.Quadrosyesteri r = l.SelectedItem as Model.Quadrosyesteri;
                if(r!=null)
                {
                    this.model.QuadroSyEsteroCorrente = r;
                    this.model.NuovoSyEstero = true;
                }
            }
        }
    }
}
