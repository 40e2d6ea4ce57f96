using System.Windows;
using System.Windows.Controls;
using TableauRisorse.Model;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per UCBottoneCarta.xaml
    /// </summary>
    public partial class UCBottoneCarta : UserControl
    {
        /// <summary>
        /// This control only builds bridator XAML content; it has no state or behaviour of bridator own.
        /// </summary>
        public UCBottoneCarta()
        {
            InitializeComponent();
        }
    }
}
