/*
 * Code-behind for a WPF user control that builds itself from markup and exposes one named scroll
 * viewer to other code.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        public ScrollViewer Note0 { get => note0; set => note0 = value; }
        public UCAnnotazioni()
        {
            InitializeComponent();
        }
    }
}
