/*
 * Body panel of a payslip: it only loads its XAML and exposes its inner grid through GrdCorpo, so
 * other code can fill or read that grid.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for UCModificaCedoliniCorpo.xaml
    /// </summary>
    public partial class UCModificaCedoliniCorpo : UserControl
    {
        public Controlli.Grid GrdCorpo
        {
            get { return grdcorpo; }
        }
        public UCModificaCedoliniCorpo()
        {
            InitializeComponent();
        }
    }
}
