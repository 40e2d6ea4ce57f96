/*
 * Edits the qualification and contract type of the record being changed. It copies both values at
 * construction so they can be put back later. One button closes and keeps whatever the bindings
 * wrote, and the other restores the copies without closing.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFImpostaUnilav : Window
    {
        RapportiLavoroVVM model;
        /// <summary>
        /// Both copies are taken before DataContext is set, so no binding has changed the values
        /// yet.
        /// </summary>
        string qualifica = string.Empty; string tipologia = string.Empty;
        public WPFImpostaUnilav(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            qualifica = model.RappUnilavDaModificare.QualificaProfessionale;
            tipologia = model.RappUnilavDaModificare.TipologiaContrattuale;
            this.DataContext = model;
            base.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Restoring the copies undoes any edits made since the window opened, and the window
            // stays open.
            model.RappUnilavDaModificare.QualificaProfessionale = qualifica;
            model.RappUnilavDaModificare.TipologiaContrattuale = tipologia;
        }
    }
}
