using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The notice period of a notice-pay line (the current body line).
    /// </summary>
    public partial class WPFPreavviso : Window
    {
        public WPFPreavviso(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e) => Close();

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();
    }
}
