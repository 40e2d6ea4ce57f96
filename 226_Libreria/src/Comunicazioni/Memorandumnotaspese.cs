/*
 * Holds a record tied to a memorandum id: a required date, two text fields, a kilometre count,
 * three optional decimal amounts and a technician id, each setter storing the value and then
 * raising OnPropertyChanged. The length and digit attributes on the text and decimal properties
 * are not read by this class's indexer, which only requires IdMemorandum to be nonzero and Data to
 * differ from DateTime.MinValue. IsValid reflects both checks, while the returned message concerns
 * only the requested column.
 */
using System;
using System.ComponentModel;

namespace Libreria.Comunicazioni
{
    public class Memorandumnotaspese : ZENRELORModel, IDataErrorInfo
    {
        private int id;   
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }


        private int idmemorandum;
        public int IdMemorandum
        {
            get => idmemorandum;
            set
            {
                idmemorandum = value;
                OnPropertyChanged(nameof(IdMemorandum));
            }
        }


        /// <summary>
        /// Non-nullable, so an unassigned Data equals DateTime.MinValue, which the indexer treats
        /// as missing.
        /// </summary>
        private DateTime data;
        public DateTime Data
        {
            get => data;
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }


        private string? tratta;

		[LunghezzaMax(50)]
		public string? Tratta
        {
            get => tratta;
            set
            {
                tratta = value;
                OnPropertyChanged(nameof(Tratta));
            }
        }


        private string? descrizione;

		[LunghezzaMax(50)]
		public string? Descrizione
		{
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }


        /// <summary>
        /// Null means no value; a set value is bounded by the short range, -32768 to 32767.
        /// </summary>
        private short? kmmezzoproprio;
        public short? KmMezzoProprio
        {
            get => kmmezzoproprio;
            set
            {
                kmmezzoproprio = value;
                OnPropertyChanged(nameof(KmMezzoProprio));
            }
        }


        private decimal? pedaggi;

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? Pedaggi
		{
            get => pedaggi;
            set
            {
                pedaggi = value;
                OnPropertyChanged(nameof(Pedaggi));
            }
        }


        private decimal? vitto;

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? Vitto
		{
            get => vitto;
            set
            {
                vitto = value;
                OnPropertyChanged(nameof(Vitto));
            }
        }


        private decimal? varie;

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? Varie
		{
            get => varie;
            set
            {
                varie = value;
                OnPropertyChanged(nameof(Varie));
            }
        }


        /// <summary>
        /// Not checked by the indexer, so 0 passes validation here.
        /// </summary>
        private int idtecnico;
        public int IdTecnico
        {
            get => idtecnico;
            set
            {
                idtecnico = value;
                OnPropertyChanged(nameof(IdTecnico));
            }
        }


        #region Validazione
        /// <summary>
        /// Always null; errors surface only per column through the indexer.
        /// </summary>
        public string? Error => null;

        public string? this[string columnName]
        {
            get
            {
                // IsValid is reset and recomputed on every indexer call, so bridator value reflects the
                // most recent lookup across all checked fields.
                IsValid = true;
                string campoObbligatorioString = "Campo obbligatorio";
                string? result = null;

                // With IdMemorandum 0 and Data set, a lookup for Data returns null while IsValid
                // ends false; a lookup for IdMemorandum returns the message.
                if (IdMemorandum == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdMemorandum))
                        result = campoObbligatorioString;
                }

                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(Data))
                        result = campoObbligatorioString;
                }

                return result;
            }
        }
        #endregion

    }
}
