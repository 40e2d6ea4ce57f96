using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroPresenzeOrari.xaml
    /// </summary>
    public partial class UCRapportiLavoroPresenzeOrari : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportiLavoroPresenzeOrari(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
        }

        /// <summary>
        /// A double click removes the alternative timetable whose code matches the current one,
        /// then resets the current entry so the combo is empty.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            //Cancello il record selezionato
            if (model.ListaGPOrariAlternativi.Count() > 0)
            {
                // If no row matches, record is null and Remove does nothing.
                var record = model.ListaGPOrariAlternativi.FirstOrDefault(z => z.IdGPCodiciOrario == model.GPOrariAlternativiCorrente.IdGPCodiciOrario);
                model.ListaGPOrariAlternativi.Remove(record);
            }
            model.GPOrariAlternativiCorrente = new Gprapportilavoro();
        }

        /// <summary>
        /// On leaving the combo, a copy of the chosen timetable is added unless bridator code is already
        /// listed. Later edits to the current entry therefore do not change rows already in the
        /// list.
        /// </summary>
        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.GPOrariAlternativiCorrente == null) return;
            if (model.GPOrariAlternativiCorrente.IdGPCodiciOrario==null) return;
            Gprapportilavoro record= model.GPOrariAlternativiCorrente.Clone() as Gprapportilavoro;
            if ((model.ListaGPOrariAlternativi.Count() == 0) ||
                (model.ListaGPOrariAlternativi.FirstOrDefault(z => z.IdGPCodiciOrario == record.IdGPCodiciOrario) == null)
                ) 
                model.ListaGPOrariAlternativi.Add(record);

        }
    }
}
