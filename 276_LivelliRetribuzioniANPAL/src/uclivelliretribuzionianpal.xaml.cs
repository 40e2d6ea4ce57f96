/*
 * Sets the view model as DataContext and handles two buttons: one closes the page through
 * InfoGlobali, and the other imports a tab-separated file chosen by the user. Each line of the
 * file becomes a model object, and the whole list is handed to the view model, which replaces the
 * stored table.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using Libreria;
using LivelliRetribuzioniANPAL.VVModel;

namespace LivelliRetribuzioniANPAL
{
    /// <summary>
    /// Logica di interazione per UCLivelliRetribuzioniANPAL.xaml
    /// </summary>
    public partial class UCLivelliRetribuzioniANPAL : UserControl
    {
        LivelliRetribuzioniANPALVVM model = null;
        public UCLivelliRetribuzioniANPAL
             (LivelliRetribuzioniANPALVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("LivelliRetribuzioniANPAL");
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // A null result means no file was chosen; otherwise only the first path is read.
            string[] percorsi = Varie.SceltaFile();
            if (percorsi == null)
                return;
            List<Model.LivelliRetribuzioniAnpal> livsel = new List<Model.LivelliRetribuzioniAnpal>();

            Model.LivelliRetribuzioniAnpal leggilivello = null;
            using (StreamReader file = new StreamReader(percorsi[0]))
            {
                foreach (string line in File.ReadLines(percorsi[0]))
                {
                    // Columns 0, 1, 3, 4, 5 and 6 are used, and column 2 is skipped. A line with
                    // fewer than seven fields, or a non-numeric value, throws out of the handler.
                    string [] linee= line.Split('\t');
                    leggilivello = new Model.LivelliRetribuzioniAnpal();
                    leggilivello.CodiceCCNL = linee[0];
                    leggilivello.CodiceLivello = linee[1];
                    leggilivello.DescrizioneLivello = linee[3];
                    leggilivello.Mensilita= Int32.Parse(linee[4]);
                    // Dots become commas before parsing, so 173.33 turns into 173,33, which reads
                    // as a decimal where the current culture uses a comma separator.
                    leggilivello.DivisoreOrario = Decimal.Parse( linee[5].Replace('.', ','));
                    leggilivello.LordoMensile = Decimal.Parse(linee[6].Replace('.', ',')); ;
                    livsel.Add(leggilivello);
                }
            }
            model.SalvaDati(livsel);
        }
    }
}
