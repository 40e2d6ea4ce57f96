using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024 
{ // nuovo UC dinamico per la gestione della dichiarazione dei redditi anno 2023,

    public partial class UCDatiTFR : UserControl
    {
        /// <summary>
        /// This property exposes the ScrollViewer named partef0 in the XAML. It is null before
        /// InitializeComponent, and the setter changes only the field.
        /// </summary>
        public ScrollViewer ParteF0 { get { return partef0; } set { partef0 = value; } }
        public UCDatiTFR()
        {
            InitializeComponent();           
        }
    }
}
