/*
 * Two-step editing of a list row. A double-click marks the selected Quadrosv as the view model's
 * current row and raises the shared ModificaST flag. The button then sends that row's
 * DataVersamento to CambiaDate with the "SV" tag and resets the current row and the flag. The host
 * must assign the model property first, because the parameterless constructor never sets it.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroSV()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            // A selection that is empty or not a Quadrosv yields null, so a later button click
            // returns early.
            model.RigoSVCorrente = l.SelectedItem as Quadrosv;
            model.ModificaST=true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // If either the row or its date is missing, nothing is cleared and the edit flag stays
            // raised.
            if (model.RigoSVCorrente is null || model.RigoSVCorrente.DataVersamento==null) return;

            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            model.RigoSVCorrente=null;
            model.ModificaST = false;
        }
    }
}
