namespace DichiarazioniAnnuali.Anno2017
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {


        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroLA()
        {
            // Builds the panel from bridator XAML only; bindings depend on the DataContext inherited
            // from the hosting element.
            InitializeComponent();
        }


    }
}
