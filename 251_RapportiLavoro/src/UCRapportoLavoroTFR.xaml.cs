/*
 * TFR panel: a change of fund in cmbfondi reloads the fund profiles, and the button recomputes the
 * past TFR for the current relationship.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroTFR.xaml
    /// </summary>
    public partial class UCRapportoLavoroTFR : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportoLavoroTFR(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The event is subscribed here after InitializeComponent, which is what creates
            // cmbfondi.
            cmbfondi.SelectedItemChanged += cmbfondi_SelectedItemChanged;
        }

        private void cmbfondi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            model.CaricaProfiliFondi();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The calculation runs only when a treasury start month or year is set; with both at 0
            // the click does nothing.
            if(model.RapportoCorrente.MeseInizioTesoreria != 0 || 
               model.RapportoCorrente.AnnoInizioTesoreria != 0)
            model.CalcolaTfrPregresso(model.RapportoCorrente);
        }
    }
}
