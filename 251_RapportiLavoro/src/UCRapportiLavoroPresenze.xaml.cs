/*
 * Code-behind for the Presenze view. The constructor loads the XAML and stores the shared
 * RapportiLavoroVVM, which nothing here uses.
 */
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroPresenze.xaml
    /// </summary>
    public partial class UCRapportiLavoroPresenze : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportiLavoroPresenze(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }
    }
}
