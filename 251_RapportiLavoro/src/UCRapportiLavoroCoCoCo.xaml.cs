/*
 * Code-behind for the CoCoCo view. It only loads the XAML and has no model reference or event
 * handlers.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroCoCoCo.xaml
    /// </summary>
    public partial class UCRapportiLavoroCoCoCo : UserControl
    {
        public UCRapportiLavoroCoCoCo()
        {
            InitializeComponent();
        }
    }
}
