/*
 * Binds a screen to the shared view model for an event that also needs a family member's tax code.
 * Its button runs the model's event calculation, and a combo-box change lets the model move the
 * focus. A picker fills the tax code from the family list.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniCongedoParentale.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniCongedoParentale : UserControl
    {
        private CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniCongedoParentale(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.AttivaFocusCongedoParentale();
        }

        private void SelezionaCFFamiliare(object sender, RoutedEventArgs e)
        {
            // Only members of kind "F" are offered. With none, the tax code stays unchanged; with
            // one, it is taken directly; with several, a chooser opens and its result is stored.
            List<string> lista = model.GetCodiciFiscaliFamiliari("F",false);
            if (lista.Count == 0)
                return;
            if (lista.Count == 1)
                model.EventoCorrente.CodiceFiscaleFamiliare = lista.First();
            else
            {
                WPFSelezioneCFFamiliare wpfCFFam = new WPFSelezioneCFFamiliare(lista);
                model.EventoCorrente.CodiceFiscaleFamiliare = wpfCFFam.ShowDialog();
            }
                
        }



    }
}
