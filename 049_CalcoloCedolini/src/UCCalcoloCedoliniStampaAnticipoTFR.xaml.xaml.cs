using System.Windows;
using System.Windows.Controls;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniStampaAnticipoTFR.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniStampaAnticipoTFR : UserControl
    {
        /// <summary>
        /// Print view with no logic of bridator own.
        /// </summary>
        public UCCalcoloCedoliniStampaAnticipoTFR()
        {
            InitializeComponent();
        }
    }
}
