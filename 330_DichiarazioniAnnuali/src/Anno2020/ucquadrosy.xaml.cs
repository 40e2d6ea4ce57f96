/*
 * Code-behind for a section screen listing foreign entries: a mouse-button event on the list hands
 * the selected entry to the shared view model and marks it as new.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {
        /// <summary>
        /// Assigned from outside, since the constructor leaves it null, and it must be set before
        /// selezionaDato runs.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSY()
        {
            this.InitializeComponent();
        }

        private void selezionaDato(object sender, MouseButtonEventArgs e)
        {
            ListView list = sender as ListView;
            // Both casts are checked, so a sender other than a ListView or an empty selection
            // leaves the view model unchanged.
            if (list != null)
            {
                Quadrosyesteri esterocorrente = list.SelectedItem as Quadrosyesteri;
                if (esterocorrente != null)
                {
                    model.QuadroSyEsteroCorrente = esterocorrente;
                    model.NuovoSyEstero = true;
                }
            }
        }

    }
}
