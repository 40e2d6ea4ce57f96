/*
 * Code-behind for the apprenticeship-data user control; the constructor just initializes the XAML,
 * and there is no other logic.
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
    /// Interaction logic for UCDatiApprendistato.xaml
    /// </summary>
    public partial class UCDatiApprendistato : UserControl
    {
        public UCDatiApprendistato()
        {
            InitializeComponent();
        }
    }
}
