/*
 * Code-behind for the agricultural-data user control; it only initializes its XAML and has no
 * logic of its own.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using System.Security.Policy;
using System.Text.Json;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCDatiAgricoli.xaml
    /// </summary>
    public partial class UCDatiAgricoli : UserControl
    {
        public UCDatiAgricoli()
        {
            InitializeComponent();
        }
    }
}
