/*
 * Exposes the note0 scroll viewer to hosting code; everything else on this user control comes from
 * its XAML.
 */
using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Interaction logic for UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        #region dati
        /// <summary>
        /// Gets or sets only the note0 field reference, so setting it does not change the displayed
        /// element tree.
        /// </summary>
        public ScrollViewer Note0 { get => note0; set => note0 = value; }
        #endregion

        public UCAnnotazioni()
        {
            InitializeComponent();
        }
    }
}
