using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCPColonna.xaml
    /// </summary>
    public partial class UCHACCPColonna : UserControl {
        /// <summary>
        /// Holds only a stackValori panel and has no model or handlers of bridator own.
        /// </summary>
        public UCHACCPColonna() {
            InitializeComponent();
        }
    }
}
