using CalcoloParcellazione.VVModel;
using System.Windows;

namespace CalcoloParcellazione
{
    /// <summary>
    /// A movement added by hand to the displayed fee note: it edits the view model's
    /// MovimentoCorrente and closes with true only on OK.
    /// </summary>
    public partial class WPFMovimento : Window
    {
        public WPFMovimento(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }
    }
}
