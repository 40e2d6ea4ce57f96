/*
 * Code-behind for a WPF user control that loads its XAML layout and exposes the ScrollViewer named
 * note0 through the Note0 property.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Interaction logic for UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        /// <summary>
        /// Setting Note0 only replaces the field reference; the element shown in the visual tree
        /// does not change.
        /// </summary>
        public ScrollViewer Note0 { get { return note0; } set { note0 = value; } }

        public UCAnnotazioni()
        {
            InitializeComponent();
        }
    }
}
