/*
 * Edits SV rows through the shared view model. A double-click makes the selected Quadrosv row
 * current and raises ModificaST; the button sends that row's DataVersamento with section code "SV"
 * to CambiaDate, then clears the row and the flag. The host must set the model property first, as
 * both handlers read it without a check.
 */
namespace DichiarazioniAnnuali.Anno2017
{
    using DichiarazioniAnnuali.Model;
    using DichiarazioniAnnuali.VVModel;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;


    /// <summary>
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {

        /// <summary>
        /// Model
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        /// <summary>
        /// To focus
        /// </summary>
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        /// <param name="model"></param>
        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroSV()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            model.RigoSVCorrente = l.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.RigoSVCorrente == null || !model.RigoSVCorrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            // The date is read on the line above before the row is cleared; if these two steps
            // were swapped, RigoSVCorrente would already be null when its DataVersamento is read.
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
