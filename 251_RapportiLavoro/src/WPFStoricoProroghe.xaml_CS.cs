/*
 * Edits the extension dates of a Rapportilavoro bound as DataContext, so edits reach the object
 * immediately. The constructor saves DataProroga2–5 before any edit. One button closes and keeps
 * the edits; the other writes the saved values back, which undoes changes to those four dates
 * only.
 */
using Libreria.Attributi;
using Microsoft.Win32;
using RapportiLavoro.Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Xml.Schema;
using Unilav;
using Libreria;
using Unilav.Model;
using Unilav.DataAccess;
using RapportiLavoro.DataAccess;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFStoricoProroghe.xaml
    /// </summary>
    public partial class WPFStoricoProroghe : Window
    {
        /// <summary>
        /// Snapshot of the dates when the window opened, used by Button_Click_1 to restore them.
        /// </summary>
        DateTime? proroga2 = null;
        DateTime? proroga3 = null;
        DateTime? proroga4 = null;
        DateTime? proroga5 = null;
        Rapportilavoro rapporto = null;
        public WPFStoricoProroghe(Rapportilavoro rapporto)
        {
            InitializeComponent();
            this.rapporto = rapporto;
            DataContext = rapporto;
            proroga2 = rapporto.DataProroga2;
            proroga3 = rapporto.DataProroga3;
            proroga4 = rapporto.DataProroga4;
            proroga5 = rapporto.DataProroga5;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Restores the four saved dates. Edits to other bound properties of rapporto are not
        /// reverted.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            rapporto.DataProroga2 = proroga2;
            rapporto.DataProroga3 = proroga3;
            rapporto.DataProroga4 = proroga4;
            rapporto.DataProroga5 = proroga5;
            Close();
        }
    }
}
