using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace MenuHotel
{
    /// <summary>
    /// Interaction logic for Modulo.xaml
    /// </summary>
    public partial class Modulo : UserControl
    {
        /// <summary>
        /// Parameterless constructor only loads the XAML and attaches no view model.
        /// </summary>
        public Modulo()
        {
            InitializeComponent();
        }
    }
}
