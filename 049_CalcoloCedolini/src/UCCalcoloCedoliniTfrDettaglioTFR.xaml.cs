/*
 * Hosts a view whose controls bind to the calculation view model passed to the constructor. The
 * control adds no behaviour of its own, so all data and logic for this TFR detail come from that
 * model through the markup bindings.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Threading;
using CalcoloCedolini.Model;
using VVModel = CalcoloCedolini.VVModel;
using Controlli;
using Presenze;
using GestioneAnagrafica;
using Microsoft.VisualBasic;
using CalcoloCedolini.VVModel;


namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniTfrDettaglioTFR.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniTfrDettaglioTFR : UserControl
    {
        VVModel.CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniTfrDettaglioTFR(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
