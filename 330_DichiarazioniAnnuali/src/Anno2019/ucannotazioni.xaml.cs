/*
 * Code-behind for an annotations control that loads its markup and exposes its note0 scroll viewer
 * to outside code.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UcAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        public UCAnnotazioni()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The setter only swaps the reference held in the field; the element already shown on
        /// screen stays where it is.
        /// </summary>
        public ScrollViewer Note0 { get => note0; set => note0 = value; }

    }
}
