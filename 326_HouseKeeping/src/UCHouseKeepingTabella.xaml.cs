/*
 * Code-behind for the single-table edit control, bound to HouseKeepingVVM, which adapts its fields
 * and focus to the table type in TabellaCorrente.Tipo.
 */
using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace HouseKeeping
{
    public partial class UCHouseKeepingTabella : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingTabella()
        {
            InitializeComponent();
        }

        public UCHouseKeepingTabella(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;

            // Types M and TC have no Sigla, so its label and box are hidden; Loaded hides them
            // again.
            switch (model.TabellaCorrente.Tipo)
            {
                case "M":
                case "TC":
                    lblSigla.Visibility = Visibility.Hidden;
                    txtSigla.Visibility = Visibility.Hidden;
                    break;
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the first visible field: Descrizione for M and TC, and Sigla for every
            // other type.
            switch (model.TabellaCorrente.Tipo)
            {
                case "M":
                case "TC":
                    lblSigla.Visibility = Visibility.Hidden;
                    txtSigla.Visibility = Visibility.Hidden;
                    txtDescrizione.Focus();
                    break;
                case "S":
                    // For type S, the Configura button is made visible only when the current table
                    // has a nonzero Id.
                    if (model.TabellaCorrente.Id != 0)
                        btnConfigura.Visibility = Visibility.Visible;
                    txtSigla.Focus();
                    break;
                default:
                    txtSigla.Focus();
                    break;
            }
        }

        private void BtnConfigura_Click(object sender, RoutedEventArgs e)
        {
            model.ConfiguraSettore();
        }

        private void TextBoxRicerca_KeyDown(object sender, KeyEventArgs e)
        {
            // Pressing F8 in the search box starts SelezioneNoteMultiple on the view model.
            if (e.Key == Key.F8)
                model.SelezioneNoteMultiple();
        }
    }
}
