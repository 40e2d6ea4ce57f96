/*
 * Code-behind for a WPF control that picks a Quadrost row from a list and sends its DataVersamento
 * to the view model's CambiaDate with the tag "ST". Outside code must assign the view model to
 * model before either handler runs.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using DichiarazioniAnnuali.VVModel;
using DichiarazioniAnnuali.Model;
using System.Windows.Media.Effects;


namespace DichiarazioniAnnuali.Anno2024
{
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selected item is not a Quadrost, the current row becomes null, but ModificaST
            // is still set to true.
            model.RigoSTCorrente = list.SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Returns without changes unless a row is current and its nullable DataVersamento has
            // a value, so the cast below cannot fail.
            if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)model.RigoSTCorrente.DataVersamento, "ST");
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }

    }
}
