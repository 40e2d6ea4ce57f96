/*
 * Dialog bound to the shared view model. Both of its buttons set a true DialogResult and close, so
 * the caller gets the same result from either one, and any entered choices live on the model
 * through bindings.
 */
using System.Windows;
using System.Windows.Controls;
using RapportiLavoro.VVModel;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for WPFStampaDatiAggiuntivi.xaml
    /// </summary>
    public partial class WPFStampaDatiAggiuntivi : Window
    {
        RapportiLavoroVVM model;

        public WPFStampaDatiAggiuntivi(RapportiLavoroVVM model)
        {
            this.InitializeComponent();
            this.model=model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            DialogResult=true;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
