/*
 * Code-behind for a second annotations control that loads its markup and holds an empty
 * list-selection handler.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni0.xaml
    /// </summary>
    public partial class UCAnnotazioni0 : UserControl
    {
        public UCAnnotazioni0()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Selection changes in the markup's list view reach this handler and cause no action.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

        }
    }
}
