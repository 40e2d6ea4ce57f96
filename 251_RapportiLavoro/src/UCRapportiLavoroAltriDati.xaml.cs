/*
 * Code-behind for the extra contract data tab, working on model.RapportoCorrente. Changing the
 * union reloads the union profiles while keeping the profile already chosen. The button runs
 * ArretratiTrie with the incentive type that belongs to the selected tab.
 */
using RapportiLavoro.VVModel;
using System.Windows;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroAltriDati.xaml
    /// </summary>
    public partial class UCRapportiLavoroAltriDati : System.Windows.Controls.UserControl
    {
        private RapportiLavoroVVM model;
        public UCRapportiLavoroAltriDati(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The union combo's handler is attached in code after InitializeComponent, so the
            // combo already exists.
            cmbSindacati.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(cmbSindacati_SelectionChanged);
        }

        private void cmbSindacati_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // Reloading union profiles would lose the chosen profile, so bridator Id is kept and set
            // back afterwards.
            int? idprofilosind = model.RapportoCorrente.IdProfiloSindacato;
            model.CaricaProfiliSindacati();
            model.RapportoCorrente.IdProfiloSindacato = idprofilosind;
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            // Tab index 0 uses IncentivoTipo; every other tab index uses IncentivoTipo2.
            if (tabControl.SelectedIndex == 0)
                model.ArretratiTrie(model.RapportoCorrente.IncentivoTipo);
            else
                model.ArretratiTrie(model.RapportoCorrente.IncentivoTipo2);
        }
    }
}
