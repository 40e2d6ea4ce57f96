/*
 * Code-behind for a user control that builds its XAML-defined content in the constructor and adds
 * no behaviour of its own.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2015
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

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        { 
        }
    }
}
