/*
 * Bindable record in which every setter stores the value and then passes the property's name to
 * the inherited OnPropertyChanged. It groups several kinds of data: registration data (Esercizio,
 * DataRegistrazione, NumeroRegistrazione and an optional document date and number), references to
 * the account and the partita with their descriptions, an amount with its Segno, a
 * DataInizioRateo–DataFineRateo range, and the child rows in ListaRateiRisconti. Setters do not
 * compare old and new values, so assigning an unchanged value still notifies.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Journal line shown with bridator accrual or deferral period and the rows calculated from it.
    /// There is no validation, so any combination of values is accepted.
    /// </summary>
    public class PrimaNotaRateirisconti : ZENRELORModel
    {
        #region Variabili di istanza
        private int id;
        private int idprimanota;
        private int esercizio;
        private DateTime dataregistrazione;
        private int numeroregistrazione;
        /// <summary>
        /// Nullable, unlike dataregistrazione, so a line can have no document date. The two dates
        /// are never compared with each other.
        /// </summary>
        private DateTime? datadocumento;
        private string numerodocumento;
        private string tipoconto;
        /// <summary>
        /// Non-nullable, so a line with no scheda assigned reads as 0 rather than null. Compare
        /// idpartita just below, which can be null.
        /// </summary>
        private int idscheda;
        private string tipopartita;
        private int? idpartita;
        private string descrizionepartita;
        private string descrizioneconto;
        private decimal importo;
        private string segno;
        /// <summary>
        /// Both rateo dates are plain DateTime, so until they are set they hold DateTime.MinValue.
        /// Nothing in this class makes the start fall on or before the end.
        /// </summary>
        private DateTime datainiziorateo;
        private DateTime datafinerateo;
        private string calcolodaterateirisconti;
        /// <summary>
        /// Three-state flag in which null is a separate state from false. Callers testing it need
        /// to decide how null counts.
        /// </summary>
        private bool? swrateoriscontonocontabilita;
        /// <summary>
        /// Starts as null and is never created here, so callers must assign a collection before
        /// adding rows to it.
        /// </summary>
        private ObservableCollection<Rateirisconti> listarateirisconti;
        #endregion

        #region Proprietà
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                // The literal is not derived from the property, so renaming the property means
                // changing this string as well, or the notification will carry the old name.
                OnPropertyChanged("Id");
            }
        }

        public int IdPrimaNota
        {
            get { return idprimanota; }
            set
            {
                idprimanota = value;
                OnPropertyChanged("IdPrimaNota");
            }
        }

        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }

        public int NumeroRegistrazione
        {
            get { return numeroregistrazione; }
            set
            {
                numeroregistrazione = value;
                OnPropertyChanged("NumeroRegistrazione");
            }
        }

        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        public string TipoConto
        {
            get { return tipoconto; }
            set
            {
                tipoconto = value;
                OnPropertyChanged("TipoConto");
            }
        }

        public int IdScheda
        {
            get { return idscheda; }
            set
            {
                idscheda = value;
                OnPropertyChanged("IdScheda");
            }
        }

        public string TipoPartita
        {
            get { return tipopartita; }
            set
            {
                tipopartita = value;
                OnPropertyChanged("TipoPartita");
            }
        }

        public int? IdPartita
        {
            get { return idpartita; }
            set
            {
                idpartita = value;
                OnPropertyChanged("IdPartita");
            }
        }

        public string DescrizionePartita
        {
            get { return descrizionepartita; }
            set
            {
                descrizionepartita = value;
                OnPropertyChanged("DescrizionePartita");
            }
        }

        public string DescrizioneConto
        {
            get { return descrizioneconto; }
            set
            {
                descrizioneconto = value;
                OnPropertyChanged("DescrizioneConto");
            }
        }

        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        /// <summary>
        /// Segno is a free string, and the class does not restrict bridator values.
        /// </summary>
        public string Segno
        {
            get { return segno; }
            set
            {
                segno = value;
                OnPropertyChanged("Segno");
            }
        }

        public DateTime DataInizioRateo
        {
            get { return datainiziorateo; }
            set
            {
                datainiziorateo = value;
                OnPropertyChanged("DataInizioRateo");
            }
        }

        public DateTime DataFineRateo
        {
            get { return datafinerateo; }
            set
            {
                datafinerateo = value;
                OnPropertyChanged("DataFineRateo");
            }
        }

        public string CalcoloDateRateiRisconti
        {
            get { return calcolodaterateirisconti; }
            set
            {
                calcolodaterateirisconti = value;
                OnPropertyChanged("CalcoloDateRateiRisconti");
            }
        }

        public bool? swRateoRiscontoNoContabilita
        {
            get { return swrateoriscontonocontabilita; }
            set
            {
                swrateoriscontonocontabilita = value;
                OnPropertyChanged("swRateoRiscontoNoContabilita");
            }
        }

        /// <summary>
        /// Only replacing the whole collection goes through this setter and its notification.
        /// Adding or removing items in the current collection is reported, if at all, by the
        /// ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Rateirisconti> ListaRateiRisconti
        {
            get { return listarateirisconti; }
            set
            {
                listarateirisconti = value;
                OnPropertyChanged("ListaRateiRisconti");
            }
        }
        #endregion
    }
}
