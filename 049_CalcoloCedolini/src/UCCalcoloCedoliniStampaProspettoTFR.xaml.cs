using System.Windows;
using System.Windows.Controls;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniStampaProspettoTFR.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniStampaProspettoTFR : UserControl
    {
        /// <summary>
        /// Print view with no logic of bridator own.
        /// </summary>
        public UCCalcoloCedoliniStampaProspettoTFR()
        {
            InitializeComponent();
        }
    }
}
