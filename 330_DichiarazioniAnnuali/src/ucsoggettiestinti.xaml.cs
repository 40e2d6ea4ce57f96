using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Interaction logic for UCSoggettiEstinti.xaml
    /// </summary>
    public partial class UCSoggettiEstinti : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        /// <summary>
        /// Shows the shared view model; the control has no logic of bridator own.
        /// </summary>
        public UCSoggettiEstinti(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// This constructor skips InitializeComponent, so the XAML content is not loaded.
        /// </summary>
        public UCSoggettiEstinti() { }
    }


}
