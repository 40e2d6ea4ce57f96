/*
 * Code-behind for a WPF control that picks a Quadrosv row from a list and sends its DataVersamento
 * to the view model's CambiaDate with the tag "SV". Outside code must assign the view model to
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
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSV()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selected item is not a Quadrosv, the current row becomes null, but the shared
            // ModificaST flag is still set to true.
            model.RigoSVCorrente = list.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Returns without changes unless a row is current and its nullable DataVersamento has
            // a value, so the cast below cannot fail.
            if (model.RigoSVCorrente == null || model.RigoSVCorrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)model.RigoSVCorrente.DataVersamento,"SV");
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }


    }
}
