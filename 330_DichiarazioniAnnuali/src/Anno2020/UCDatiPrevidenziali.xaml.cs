/*
 * Hosts the contribution-data view and exposes its five scroll regions as public properties; no
 * DataContext is set here, so bindings use the one inherited from the hosting element.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Setters swap only the backing field, not the element shown on screen.
        /// </summary>
        public ScrollViewer ParteC0 { get => partec0; set => partec0 = value; }
        public ScrollViewer ParteC1 { get => partec1; set => partec1 = value; }
        public ScrollViewer ParteC2 { get => partec2; set => partec2 = value; }
        public ScrollViewer ParteC3 { get => partec3; set => partec3 = value; }
        public ScrollViewer ParteC4 { get => partec4; set => partec4 = value; }

        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
