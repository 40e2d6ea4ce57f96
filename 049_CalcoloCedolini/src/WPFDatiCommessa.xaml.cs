using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The site data of one slip row; ShowDialog gives 1 for Ok and 2 for Esci (the row is then dropped).
    /// </summary>
    public partial class WPFDatiCommessa : Window
    {
        private int esito = 2;

        public WPFDatiCommessa(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            DataContext = model;
            cmbCommessa.ItemsSource = model.Commesse;
        }

        public new int ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            esito = 1;
            Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();
    }
}
