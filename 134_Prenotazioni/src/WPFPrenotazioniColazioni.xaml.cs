/*
 * Breakfast grid that shows one column per night of the current booking detail.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniColazioni.xaml
    /// </summary>
    public partial class WPFPrenotazioniColazioni : Window
    {
        PrenotazioniVVM model;
        public WPFPrenotazioniColazioni(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            int numE;
            DateTime datE;
            datE = model.DettaglioCorrente.DataPartenza;
            // Counts the nights between arrival and departure. For example, arrival on the 1st and
            // departure on the 4th gives 3, so columns 1 to 3 show the first five characters of
            // the short dates of the 2nd, 3rd and 4th, and columns 4 to 28 get width 0.
            numE = (datE - model.DettaglioCorrente.DataArrivo).Days;
            for (int i =1 ; i <= 28; i++)
            {
                if (i > numE) gridColazioni.Columns[i].Width = 0;
                else
                {
                    gridColazioni.Columns[i].Header = model.DettaglioCorrente.DataArrivo.AddDays(i).ToShortDateString().Substring(0, 5);
                }
            }
        }

    }
}
