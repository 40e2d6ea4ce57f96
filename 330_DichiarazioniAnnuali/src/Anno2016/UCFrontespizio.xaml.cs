using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl
    {
        private DichiarazioniAnnualiVVM model = null;
        /// <summary>
        /// The cover page binds to the shared model, so bridator edits land in the same object the other
        /// screens read.
        /// </summary>
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        /// <summary>
        /// Without a model the DataContext is left to inheritance from the parent element.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }
    }
}
