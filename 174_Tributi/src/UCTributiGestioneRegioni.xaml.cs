/*
 * Entry panel bound to the shared TributiVVM that runs ControlloMeseRate when the search combo
 * loses focus. It also checks the committente fiscal code before focus may leave its box.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tributi.VVModel;
using Tributi.Model;
using static GestioneAnagrafica.Varie;
namespace Tributi
{
    /// <summary>
    /// Logica di interazione per UCTributiGestioneRegioni.xaml
    /// </summary>
    public partial class UCTributiGestioneRegioni : UserControl
    {
        TributiVVM model = null;
        public UCTributiGestioneRegioni()
        {
        }
        public UCTributiGestioneRegioni(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = this.model;
            txtMese.Focus();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloMeseRate();
        }
        private void txtCommittente_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string strCodiceFiscale = txtCommittente.Text.ToString();
            // Empty text passes without a check and leaves SetInvalid as it was.
            if (string.IsNullOrEmpty(strCodiceFiscale))
                return;

            // Marking the preview event handled cancels the focus change, so an invalid code keeps
            // focus until it is corrected or cleared.
            if (CodiceFiscale.ControlloValidita(strCodiceFiscale) == false)
            {
                txtCommittente.SetInvalid = true;
                e.Handled = true;
            }
            else
                txtCommittente.SetInvalid = false;
        }
    }
}
