/*
 * Code-behind for the construction-data user control, holding only XAML initialization with no
 * extra logic.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCDatiEdili.xaml
    /// </summary>
    public partial class UCDatiEdili : UserControl
    {
        public UCDatiEdili()
        {
            InitializeComponent();
        }
    }
}
