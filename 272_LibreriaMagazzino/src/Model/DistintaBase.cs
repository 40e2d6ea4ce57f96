/*
 * Editable row linking IdArticolo to an IdArticoloFiglio with a Progressivo, quantity, prices and
 * unit, and holding its own ListaFigli of the same type so rows nest into a tree. Every property
 * has a backing field and raises OnPropertyChanged after storing, for WPF binding. Validation goes
 * through IDataErrorInfo: on every call the indexer checks Progressivo, IdArticoloFiglio and
 * Quantita for zero and sets the inherited IsValid flag from all three, but returns a message only
 * for the column asked about.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace LibreriaMagazzino.Model
{
    public class DistintaBase : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        { 
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int idarticolo;
        public int IdArticolo
        {
            get
            {
                return idarticolo;
            }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }
        private short progressivo;
        /// <summary>
        /// CifreIntere(3) is declared as metadata for Progressivo; the setter itself accepts any
        /// short, including values above 999.
        /// </summary>
        [CifreIntere(3)]
        public short Progressivo
        {
            get
            {
                return progressivo;
            }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
        private int idarticolofiglio;
        public int IdArticoloFiglio
        {
            get
            {
                return idarticolofiglio;
            }
            set
            {
                idarticolofiglio = value;
                OnPropertyChanged("IdArticoloFiglio");
            }
        }
        private string codicearticolofiglio;
        public string CodiceArticoloFiglio
        {
            get
            {
                return codicearticolofiglio;
            }
            set
            {
                codicearticolofiglio = value;
                OnPropertyChanged("CodiceArticoloFiglio");
            }
        }
        private string produttoreArticoloFiglio;
        public string ProduttoreArticoloFiglio
        {
            get
            {
                return produttoreArticoloFiglio;
            }
            set
            {
                produttoreArticoloFiglio = value;
                OnPropertyChanged("ProduttoreArticoloFiglio");
            }
        }
        private string descrizionearticolofiglio;
        public string DescrizioneArticoloFiglio
        {
            get
            {
                return descrizionearticolofiglio;
            }
            set
            {
                descrizionearticolofiglio = value;
                OnPropertyChanged("DescrizioneArticoloFiglio");
            }
        }
        private decimal quantita;
        /// <summary>
        /// The attributes give 4 and 5 as the digit counts, so a value shaped like 1234.56789 fits;
        /// the setter stores any decimal without checking.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(5)]
        public decimal Quantita
        {
            get
            {
                return quantita;
            }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        private decimal? prezzoacquisto;
        /// <summary>
        /// The attributes give 7 and 6 as the digit counts; PrezzoVendita below has no such
        /// attributes.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(6)]
        public decimal? PrezzoAcquisto
        {
            get
            {
                return prezzoacquisto;
            }
            set
            {
                prezzoacquisto = value;
                OnPropertyChanged("PrezzoAcquisto");
            }
        }
        private decimal? prezzovendita;
        public decimal? PrezzoVendita
        {
            get
            {
                return prezzovendita;
            }
            set
            {
                prezzovendita = value;
                OnPropertyChanged("PrezzoVendita");
            }
        }
        private int? idunitamisura;
        public int? IdUnitaMisura
        {
            get
            {
                return idunitamisura;
            }
            set
            {
                idunitamisura = value;
                OnPropertyChanged("IdUnitaMisura");
            }
        }
        private string unitamisura;
        public string UnitaMisura
        {
            get
            {
                return unitamisura;
            }
            set
            {
                unitamisura = value;
                OnPropertyChanged("UnitaMisura");
            }
        }
        /// <summary>
        /// Children of this row as rows of the same type; null until assigned, and each child can
        /// carry its own ListaFigli in turn.
        /// </summary>
        private ObservableCollection<DistintaBase> listafigli;
        public ObservableCollection<DistintaBase> ListaFigli
        {
            get
            {
                return listafigli;
            }
            set
            {
                listafigli = value;
                OnPropertyChanged("ListaFigli");
            }
        }
        
        /// <summary>
        /// Always null, so no object-level error is reported and only the per-column indexer shows
        /// messages.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Asked once for each bound property name; unknown names get null, but they still
        /// recompute IsValid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so IsValid reflects only this call's three checks; without it a row
                // corrected after an error would stay invalid.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string risultato = null;

                // Each check marks the whole row invalid but sets the message only for its own
                // column. Example: with Progressivo 0, IdArticoloFiglio 7 and Quantita 2.5, asking
                // for Quantita returns null while IsValid becomes false.
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo") risultato = messaggio;
                }
                if (IdArticoloFiglio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticoloFiglio") risultato = messaggio;
                }
                // A decimal compares equal to 0 also when written 0.00, so any zero quantity
                // fails.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") risultato = messaggio;
                }

                // Null means no error for the asked column; all three fields share the same fixed
                // message.
                return risultato;
            }
        }
    }
}
