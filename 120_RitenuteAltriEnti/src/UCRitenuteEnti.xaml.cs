/*
 * Shows the list of bodies and starts new bodies, edits of existing bodies and new contributions
 * by setting the shared view model's current objects and edit flags. The constructor makes that
 * view model the DataContext.
 */
using System.Diagnostics.CodeAnalysis;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using RitenuteAltriEnti.DataAccess;
using RitenuteAltriEnti.VVModel;
using RitenuteAltriEnti.Model;

namespace RitenuteAltriEnti
{
    /// <summary>
    /// Interaction logic for UCRitenuteEnti.xaml
    /// </summary>
    public partial class UCRitenuteEnti : UserControl
    {
        RitenuteAltriEntiVVM model = null;

        /// <exclude />
        [SuppressMessage("Microsoft.Usage", "CA1806")]
        public UCRitenuteEnti(RitenuteAltriEntiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void NuovoEnte(object sender, RoutedEventArgs e)
        {
            // Setting EnteCorrente also sets the view model's NuovoContributo to true.
            model.EnteCorrente = new Ritenuteenti();
            model.ModificaEnte = true;
            txtcodiceente.Focus();
        }

        private void NuovoContributo(object sender, RoutedEventArgs e)
        {
            model.ContributoCorrente = new Ritenutecontributi();
            // EnteCorrente must already be set, because its Id links the new row to the body.
            model.ContributoCorrente.IdEnte = model.EnteCorrente.Id;
            model.ModificaContributo = true;
        }


        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                // The listed item itself is not edited: the current body is whatever its Clone
                // returns, cast back to Ritenuteenti.
                model.EnteCorrente = (listView1.SelectedItem as Ritenuteenti).Clone() as Ritenuteenti;
                model.ModificaEnte = true;

            }
        }

        public UCRitenuteEnti()
        {
        }
    }
}
