/*
 * Code-behind for the 2022 SY page that lists foreign entries: a mouse handler on the list copies
 * the selected Quadrosyesteri into the view model's QuadroSyEsteroCorrente and sets NuovoSyEstero.
 * The model property must be assigned before the handler runs.
 */
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2022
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

            // Casts to the standard WPF ListView, unlike the other pages; if the sender is not
            // one, the handler does nothing.
            System.Windows.Controls.ListView listaDicepTratt = sender as System.Windows.Controls.ListView;
            if (listaDicepTratt != null)
            {
                Quadrosyesteri nuovaDichiarazione = listaDicepTratt.SelectedItem as Quadrosyesteri;
                // A click that selects nothing, or an item of another type, leaves the model
                // unchanged, so NuovoSyEstero is set only together with a real entry.
                if (nuovaDichiarazione != null)
                {
                    model.QuadroSyEsteroCorrente = nuovaDichiarazione;
                    model.NuovoSyEstero = true;
                }
            }
        }
    }
}
