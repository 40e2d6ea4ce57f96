using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroVarianti.xaml
    /// </summary>
    public partial class UCRapportiLavoroVarianti : UserControl
    {
        /// <summary>
        /// Carries no code-behind logic; everything the control shows comes from bridator XAML and the
        /// data context set by bridator host.
        /// </summary>
        public UCRapportiLavoroVarianti()
        {
            InitializeComponent();
        }

    }
}
