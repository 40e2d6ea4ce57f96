/*
 * Code-behind for an annotations panel that loads its XAML layout and exposes one named scroll
 * area to code outside the control.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2020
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
