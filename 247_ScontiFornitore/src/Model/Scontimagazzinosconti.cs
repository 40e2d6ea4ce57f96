/*
 * Holds one quantity tier of a supplier discount header: a quantity threshold and up to three
 * discount values. Each setter stores its value and raises OnPropertyChanged from
 * Libreria.ZENRELORModel with the property name. The IDataErrorInfo members mark the object valid
 * and report no errors.
 */
using System.ComponentModel;

namespace ScontiFornitore.Model
{
    public class Scontimagazzinosconti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Id of the owning Scontimagazzino; AggiungiDettaglio in ScontiFornitoreVVM fills it from
        /// the current header.
        /// </summary>
        private int idscontimagazzino;
        public int IdScontiMagazzino
        {
            get { return idscontimagazzino; }

            set
            {
                idscontimagazzino = value;
                OnPropertyChanged("IdScontiMagazzino");
            }
        }

        /// <summary>
        /// Must be unique within a header: AggiornaDettaglio skips the save when another tier of
        /// the same header has an equal quantity, and two null quantities count as equal.
        /// </summary>
        private decimal? quantitascaglione;

        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(5)]
        public decimal? QuantitaScaglione
        {
            get { return quantitascaglione; }

            set
            {
                quantitascaglione = value;
                OnPropertyChanged("QuantitaScaglione");
            }
        }

        /// <summary>
        /// Stampa copies Sconto01, Sconto02 and Sconto03 into Sconto1, Sconto2 and Sconto3 of
        /// StampaSconti.
        /// </summary>
        private decimal? sconto01;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? Sconto01
        {
            get { return sconto01; }

            set
            {
                sconto01 = value;
                OnPropertyChanged("Sconto01");
            }
        }

        private decimal? sconto02;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? Sconto02
        {
            get { return sconto02; }

            set
            {
                sconto02 = value;
                OnPropertyChanged("Sconto02");
            }
        }

        private decimal? sconto03;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? Sconto03
        {
            get { return sconto03; }

            set
            {
                sconto03 = value;
                OnPropertyChanged("Sconto03");
            }
        }

        #region IDataErrorInfo Membri dei

        public string? Error
        { get { return null; } }

        /// <summary>
        /// Sets IsValid to true on every column lookup and returns null, meaning no error.
        /// </summary>
        public string this[string columnName]

        {
            get
            {
                IsValid = true;

                // Proprietà virtuale su classe astratta per settare
                //  il campo IsValid (valido o non valido)
                //  quando ci sono valori sbagliati (errori)

                return null!;
            }
        }

        #endregion IDataErrorInfo Membri dei
    }
}
