/*
 * Window that shows the given MemorandumVVM through bindings, and its only handler closes it. The
 * data context is set before InitializeComponent loads the XAML.
 */
using System.Windows;
using System.Windows.Controls;


namespace Memorandum
{
    /// <summary>
    /// Interaction logic for WPFletture.xaml
    /// </summary>
    public partial class WPFletture : Window
    {
        public WPFletture(VVModel.MemorandumVVM model)
        {
            DataContext = model;
            InitializeComponent();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
