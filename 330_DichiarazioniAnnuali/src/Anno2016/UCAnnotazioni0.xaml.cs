namespace DichiarazioniAnnuali.Anno2016
{
    using DichiarazioniAnnuali.Model;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {

        /// <summary>
        /// Costruttore
        /// </summary>
        public UCAnnotazioni0()
        {
            // Builds the panel from bridator XAML; bridator data comes from the inherited DataContext.
            InitializeComponent();
        }

        /// <summary>
        /// Selection changes in the notes list have no effect.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }
    }
}
