/*
 * Code-behind with no logic beyond InitializeComponent; what it shows comes from its XAML and the
 * DataContext supplied by its host.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoPelreLixnti.xaml
    /// </summary>
    public partial class UCRapportoPelreLixnti : UserControl
    {
        public UCRapportoPelreLixnti()
        {
            InitializeComponent();
        }
    }
}
