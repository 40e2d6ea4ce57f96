/*
 * Code-behind for the annual-data user control. It exposes a public model property that callers
 * can set, but the constructor only initializes the XAML.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Security.Policy;
using System.Text.Json;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCDatiAnnuali.xaml
    /// </summary>
    public partial class UCDatiAnnuali : UserControl
    {
        public RapportiLavoroVVM model { get; set; }
        public UCDatiAnnuali()
        {
            InitializeComponent();
        }
    }
}
