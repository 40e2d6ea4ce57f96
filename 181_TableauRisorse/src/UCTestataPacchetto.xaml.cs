/*
 * User control whose code only loads its XAML layout; Larghezza and Altezza are plain settable
 * properties that this code never reads.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using TableauRisorse.VVModel;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per UCTestataPacchetto.xaml
    /// </summary>
    public partial class UCTestataPacchetto : UserControl
    {

        public int Larghezza { get; set; }
        public int Altezza { get; set; }

        public UCTestataPacchetto()
        {
            InitializeComponent();
        }
    }
}
