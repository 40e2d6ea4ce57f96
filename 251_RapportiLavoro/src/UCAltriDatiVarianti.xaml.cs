/*
 * User control whose only logic forwards its button click to the parameterless OnSelezionaCPevent
 * event, so the host decides what the click does.
 */
using Libreria;
using Microsoft.EntityFrameworkCore.Metadata.Internal;
using RapportiLavoro.Model;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCAltriDatiVarianti.xaml
    /// </summary>
    public partial class UCAltriDatiVarianti : UserControl
    {
        public delegate void SelezionaCPEvent();
        /// <summary>
        /// Starting from an empty lambda means the event always has a handler, so raising it needs
        /// no null check.
        /// </summary>
        public event SelezionaCPEvent OnSelezionaCPevent = () => { };
        public UCAltriDatiVarianti()
        {
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            OnSelezionaCPevent();
        }
    }
}
