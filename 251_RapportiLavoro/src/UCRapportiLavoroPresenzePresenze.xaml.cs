/*
 * Code-behind for the attendance sub-view. The constructor loads the XAML and keeps the shared
 * RapportiLavoroVVM, which no code here reads.
 */
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroPresenzePresenze.xaml
    /// </summary>
    public partial class UCRapportiLavoroPresenzePresenze : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportiLavoroPresenzePresenze(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }
    }
}
