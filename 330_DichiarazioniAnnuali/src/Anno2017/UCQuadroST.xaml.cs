/*
 * Edits ST rows through a shared view model. A double-click makes the selected Quadrost row
 * current and raises ModificaST; the button then passes that row's DataVersamento with section
 * code "ST" to CambiaDate and clears both. The host must assign the model property before either
 * handler runs, since both read it without a check.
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
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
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
        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            model.RigoSTCorrente = l.SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // A missing row or a row without DataVersamento ends the click with nothing changed,
            // leaving the row current and ModificaST still true.
            if (model.RigoSTCorrente == null || !model.RigoSTCorrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            model.RigoSTCorrente= null;
            model.ModificaST = false;
        }
    }
}
