/*
 * Editing form bound to the shared view-model, with focus handlers for txtTappo and a default for
 * an empty end date.
 */
using Controlli;
using GiustificativiAssenze.VVModel;
using Libreria;
using GiustificativiAssenze.Model;
using System.Windows;
using System.Windows.Controls;

namespace GiustificativiAssenze
{
    public partial class UCGiustificativiAssenzeGestione : UserControl
    {
        private GiustificativiAssenzeVVM model;
        public UCGiustificativiAssenzeGestione()
        {
        }
        public UCGiustificativiAssenzeGestione(GiustificativiAssenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbDipendente.Focus();
            // txtTappo starts disabled and is enabled only while a search combo holds focus,
            // through the two handlers below.
            txtTappo.IsEnabled = false;
        }

        private void ComboRicerca_GotFocus(object sender, RoutedEventArgs e)
        {
            txtTappo.IsEnabled = true;
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            txtTappo.IsEnabled = false;
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // When IsNullOrZero reports the end date empty, leaving the field copies the start
            // date into it, giving a one-day span; an end date already set is kept.
            if (model.GiustificativiAssenzeCorrente.DataFine.IsNullOrZero())
                model.GiustificativiAssenzeCorrente.DataFine = model.GiustificativiAssenzeCorrente.DataInizio;
        }
    }
}
