/*
 * Holds one price row keyed by hotel id, resource-type id, date and arrangement id, with an
 * amount, an optional bed count, an arrangement code and an active flag. Every setter stores its
 * value and then calls the inherited OnPropertyChanged with the property's name, so bound views
 * refresh. The string indexer validates one column per read and, on every read, also resets the
 * inherited IsValid flag from all required fields. IdTipologiaLetti derives a combined key from
 * the resource type and the bed count.
 */
using Libreria;
using System;

namespace CtrHotel.Model
{
    public class Ctrhotelprezzidata : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int idctrhotel;

        public int IdCtrhotel
        {
            get { return idctrhotel; }
            set
            {
                idctrhotel = value;
                OnPropertyChanged(nameof(IdCtrhotel));
            }
        }

        private int idtipologierisorse;

        public int IdTipologieRisorse
        {
            get { return idtipologierisorse; }
            set
            {
                idtipologierisorse = value;
                OnPropertyChanged(nameof(IdTipologieRisorse));
            }
        }

        private DateTime data;

        public DateTime Data
        {
            get { return data; }
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }

        private int idarrangiamento;

        public int IdArrangiamento
        {
            get { return idarrangiamento; }
            set
            {
                idarrangiamento = value;
                OnPropertyChanged(nameof(IdArrangiamento));
            }
        }

        private decimal valore;

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }

        /// <summary>
        /// Nullable: null means no bed count is set, and IdTipologiaLetti then treats it as 0.
        /// </summary>
        private int? numeroletti;

        public int? NumeroLetti
        {
            get { return numeroletti; }
            set
            {
                numeroletti = value;
                OnPropertyChanged(nameof(NumeroLetti));
            }
        }

        /// <summary>
        /// Always null, so no object-level error message is reported; only per-column messages come
        /// from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        // Verifica che IdCtrHotel, IdTipologieRisorse, Data, IdArrangiamento e Valore non siano vuoti
        public string this[string columnName]
        {
            get
            {
                // IsValid starts true and every failing check below clears it, so after any read
                // it reflects all five required fields, not only the requested column; it is
                // refreshed only when the indexer is read.
                IsValid = true;

                string Errore = "Campo obbligatorio";
                string ret = null;

                // Zero ids, DateTime.MinValue (the default of an unset DateTime) and a Valore of
                // exactly 0 count as missing, so a zero price is rejected; ret gets the message
                // only when columnName matches the failing property's name exactly.
                if (this.IdCtrhotel == 0) { IsValid = false; if (columnName == "IdCtrhotel") { ret = Errore; } }
                if (this.IdTipologieRisorse == 0) { IsValid = false; if (columnName == "IdTipologieRisorse") { ret = Errore; } }
                if (this.Data == DateTime.MinValue) { IsValid = false; if (columnName == "Data") { ret = Errore; } }
                if (this.IdArrangiamento == 0) { IsValid = false; if (columnName == "IdArrangiamento") { ret = Errore; } }
                if (this.Valore == 0) { IsValid = false; if (columnName == "Valore") { ret = Errore; } }

                return ret;
            }
        }

        private string codicearrangiamento;

        public string CodiceArrangiamento
        {
            get { return codicearrangiamento; }
            set
            {
                codicearrangiamento = value;
                OnPropertyChanged(nameof(CodiceArrangiamento));
            }
        }

        private bool swattiva;
        public bool swAttiva
        {
            get { return swattiva; }
            set
            {
                swattiva = value;
                OnPropertyChanged(nameof(swAttiva));
            }
        }

        public int IdTipologiaLetti
        {
            get
            {
                // Packs resource type and bed count into one number: type 3 with 2 beds gives
                // 3*100+2 = 302, and with NumeroLetti null it gives 300.
                return IdTipologieRisorse * 100 + NumeroLetti.GetValueOrDefault();
            }
        }

    }
}
