/*
 * Code-behind for a WPF user control that loads its XAML and exposes five ScrollViewer elements,
 * partec0 through partec4, as ParteC0 through ParteC4.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Each setter only reassigns the matching partec field. After a set, the getter returns
        /// the assigned object instead of the XAML element.
        /// </summary>
        public ScrollViewer ParteC0 { get { return this.partec0; } set { this.partec0 = value; } }
        public ScrollViewer ParteC1 { get { return this.partec1; } set { this.partec1 = value; } }
        public ScrollViewer ParteC2 { get { return this.partec2; } set { this.partec2 = value; } }
        public ScrollViewer ParteC3 { get { return this.partec3; } set { this.partec3 = value; } }
        public ScrollViewer ParteC4 { get { return this.partec4; } set { this.partec4 = value; } }

        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
    }
}
