/*
 * Hosts the ULA view, using the given CalcoloULAVVM as its DataContext so its bindings resolve
 * against it; the parameterless constructor sets no DataContext.
 */
using System.Windows.Controls;
using Controlli;
using CalcoloULA;
using CalcoloULA.VVModel;
using GestioneAnagrafica.DataAccess;


namespace CalcoloULA
{
    /// <summary>
    /// Logica di interazione per UCCalcoloULA.xaml
    /// </summary>
    public partial class UCCalcoloULA : UserControl
    {
        CalcoloULAVVM model = null;
        public UCCalcoloULA()
        {
            InitializeComponent();
        }

        public UCCalcoloULA(CalcoloULAVVM model)
        {
            InitializeComponent();
            this.model = model;


            DataContext = model;
        }

    }
}
