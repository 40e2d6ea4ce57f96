/*
 * Small dialog that records the user's choice for a rata recalculation as a one-letter code in
 * TipoSelezione, starting at "T". Confirming closes it with a true DialogResult.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for WPFRicalcoloRata.xaml
    /// </summary>
    public partial class WPFRicalcoloRata : Window
    {
        public string TipoSelezione { get => tiposelezione; set => tiposelezione = value; }
        private string tiposelezione = "T";
        public WPFRicalcoloRata()
        {
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            this.Close();
        }

        private void RadioButton_Checked(object sender, RoutedEventArgs e)
        {
            RadioButton rb = sender as RadioButton;
            // Matches on the radio button captions, case-sensitively: a caption containing Tutti
            // gives T, one containing azienda gives A, and any other button gives D.
            if (rb.Content.ToString().Contains("Tutti"))
                TipoSelezione ="T";
            else if (rb.Content.ToString().Contains("azienda"))
                TipoSelezione = "A";
            else
                TipoSelezione = "D";
        }
    }
}
