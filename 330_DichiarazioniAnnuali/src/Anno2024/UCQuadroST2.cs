/*
 * Code-behind for a WPF control that picks a Quadrost2 row from a list and sends its
 * DataVersamento to the view model's CambiaDate with the tag "ST2". Outside code must assign the
 * view model to model before either handler runs.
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
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST2()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            model.RigoST2Corrente = list.SelectedItem as Quadrost2;
            // This sets the same ModificaST flag that the ST and SV controls use, so an edit
            // started here is visible to them through the shared model.
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Returns without changes unless a row is current and its nullable DataVersamento has
            // a value, so the cast below cannot fail.
            if (model.RigoST2Corrente == null || model.RigoST2Corrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)model.RigoST2Corrente.DataVersamento, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }

    }
}
