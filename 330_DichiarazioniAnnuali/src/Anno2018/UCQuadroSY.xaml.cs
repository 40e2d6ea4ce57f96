/*
 * On a double-click, makes the selected foreign SY entry current in the shared view-model and sets
 * NuovoSyEstero. The host must assign model before use.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {
        #region dati
        public DichiarazioniAnnualiVVM model { get; set; }
        #endregion

        public UCQuadroSY()
        {
            InitializeComponent();
        }

        private void selezionaDato(object sender, MouseButtonEventArgs e)
        {
            // Uses the standard WPF ListView type, not the Controlli one.
            ListView lv = sender as ListView;
            if (lv != null)
            {
                Quadrosyesteri sel = lv.SelectedItem as Quadrosyesteri;
                // With no sender list or no matching selection, the model is left unchanged.
                if (sel != null)
                {
                    model.QuadroSyEsteroCorrente = sel;
                    // Set only after a valid entry has been stored.
                    model.NuovoSyEstero= true;
                }
            }
        }
    }
}
