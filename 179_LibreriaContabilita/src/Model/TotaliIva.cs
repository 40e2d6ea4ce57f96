/*
 * Bindable record of VAT amounts keyed by azienda, attività, esercizio, mese, registro, sezionale
 * and codice IVA, carrying taxable base and tax together with their Indetraibile counterparts and
 * an omaggio flag. Every setter stores the value and passes the property name to the inherited
 * OnPropertyChanged. There are no checks of any kind.
 */
using System.ComponentModel.DataAnnotations;
using System.Data.Common;
using System.Data.SqlClient;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Unlike Rateirisconti and Tributi, this class has no IDataErrorInfo indexer, so it neither
    /// sets IsValid nor rejects values such as a Mese outside 1–12.
    /// </summary>
    public class TotaliIva : ZENRELORModel
    {
        #region Variabili di istanza
        private int idazienda;
        private int idattivita;
        private int esercizio;
        private int mese;
        private string registro;
        /// <summary>
        /// An int, whereas registro is a string, so a missing sezionale reads as 0.
        /// </summary>
        private int sezionale;
        private string codiceiva;
        /// <summary>
        /// All four amounts are nullable, so null (no figure) stays distinct from 0. Anyone
        /// totalling them must decide how null counts.
        /// </summary>
        private decimal? imponibile;
        private decimal? imposta;
        private decimal? imponibileindetraibile;
        private decimal? impostaindetraibile;
        /// <summary>
        /// Three-state flag in which null is a separate state from false.
        /// </summary>
        private bool? swomaggio;
        #endregion

        #region Proprietà
        public int IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                // The string literal must follow any rename of the property, because it is not
                // derived from it.
                OnPropertyChanged("IdAzienda");
            }
        }

        public int IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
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

        public int Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }

        public string Registro
        {
            get { return registro; }
            set
            {
                registro = value;
                OnPropertyChanged("Registro");
            }
        }

        public int Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        public decimal? Imponibile
        {
            get { return imponibile; }
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        public decimal? Imposta
        {
            get { return imposta; }
            set
            {
                imposta = value;
                OnPropertyChanged("Imposta");
            }
        }

        public decimal? ImponibileIndetraibile
        {
            get { return imponibileindetraibile; }
            set
            {
                imponibileindetraibile = value;
                OnPropertyChanged("ImponibileIndetraibile");
            }
        }

        public decimal? ImpostaIndetraibile
        {
            get { return impostaindetraibile; }
            set
            {
                impostaindetraibile = value;
                OnPropertyChanged("ImpostaIndetraibile");
            }
        }

        public bool? swOmaggio
        {
            get { return swomaggio; }
            set
            {
                swomaggio = value;
                OnPropertyChanged("swOmaggio");
            }
        }
        #endregion

    }
}
