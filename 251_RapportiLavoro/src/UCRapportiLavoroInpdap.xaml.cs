/*
 * Code-behind for the Inpdap view. The constructor loads the XAML and keeps the shared
 * RapportiLavoroVVM, which no code here reads.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroInpdap.xaml
    /// </summary>
    public partial class UCRapportiLavoroInpdap : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportiLavoroInpdap(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }
    }
}
