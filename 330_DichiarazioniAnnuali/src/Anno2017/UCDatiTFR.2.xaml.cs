namespace DichiarazioniAnnuali.Anno2017
{
    using System.Windows;
    using System.Windows.Controls;



    /// <summary>
    /// Logica di interazione per UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiTFR0()
        {
            // Builds the panel from bridator XAML only; the panel gets no view model here, so bridator
            // bindings depend on a DataContext inherited from the hosting element.
            InitializeComponent();
        }

    }
}
