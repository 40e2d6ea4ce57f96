/*
 * Lets the user pick housekeeping notes as codes and joins the codes into one string. The
 * constructor clears the selection on the entries that have a code and shows them in cmbNote. The
 * caller then sets NotaOrigine to tick the codes already in use. After OK, NotaCostruita holds the
 * chosen codes separated by ';'.
 */
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniNoteMultiple.xaml
    /// </summary>
    public partial class WPFPrenotazioniNoteMultiple : Window
    {
        private string notaorigine;
        private PrenotazioniVVM model;
        #region ObservableCollection
        ObservableCollection<Annotazioni> listanote;
        #endregion
        #region Properties

        public string NotaOrigine
        {
            get { return notaorigine; }
            set
            {
                notaorigine = value;
                // Null or empty leaves everything unticked.
                if (!string.IsNullOrEmpty(value))
                {
                    // For example "AB;CD" ticks the entries coded AB and CD; codes with no
                    // matching entry are ignored, and for repeated codes only the first matching
                    // entry is used.
                    string[] sigle = value.Split(';');
                    for (int i = 0; i < sigle.Count(); i++)
                    {
                        Annotazioni rec = this.model.ListaNoteGovernante.FirstOrDefault(x => x.Sigla == sigle[i]);
                        if (rec != null)
                            rec.Selezione = true;
                    }
                }
            }
        }

        public string NotaCostruita { get; set; }
        #endregion
        #region Construtors
        public WPFPrenotazioniNoteMultiple(PrenotazioniVVM model)
        {
            // Inizializza i componenti
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.NotaCostruita = string.Empty;
            // Entries with an empty code are left out. The new collection refers to the model's
            // own entries, so clearing Selezione here also clears it in the model's list, and
            // NotaOrigine's ticks show up in this list.
            this.listanote = new ObservableCollection<Annotazioni>(this.model.ListaNoteGovernante.Where(x => !string.IsNullOrEmpty(x.Sigla)));
            foreach (Annotazioni item in listanote)
                item.Selezione = false;
            this.cmbNote.ItemsSource = this.listanote;
        }
        #endregion
        #region EventHandlers

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            foreach (Annotazioni item in this.listanote.Where(x=> x.Selezione))
            {
                // A ';' goes before every code except the first. With AB and CD ticked the result
                // is "AB;CD", in list order rather than the order of NotaOrigine.
                if (!string.IsNullOrEmpty(this.NotaCostruita))
                    this.NotaCostruita += ";";
                if(!string.IsNullOrEmpty(item.Sigla))
                    this.NotaCostruita += item.Sigla;
                else
                    this.NotaCostruita += FunzioniStringhe.SubString(item.Descrizione, 0, 3);
            }

            this.DialogResult = true;
            this.Close();
        }

    #endregion

    }
}
