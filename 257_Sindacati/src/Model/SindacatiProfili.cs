/*
 * Profile of a union, linked through IdSindacato, with a calculation type and a value; every
 * setter notifies through the ZENRELORModel base. Its IDataErrorInfo indexer treats a zero Valore
 * as missing and sets the inherited IsValid flag, which enables the profile save command in
 * SindacatiVVM.
 */
using System.ComponentModel;

namespace Sindacati.Model
{
    public class SindacatiProfili : Libreria.ZENRELORModel, IDataErrorInfo
    {
        public SindacatiProfili()
        {
            // 0 is the code of the "IMPORTO" entry in SindacatiVVM.ListaTipiCalcolo, so a new
            // profile starts on that type.
            TipoCalcolo = 0;
        }

        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private int idsindacato;
        public int IdSindacato
        {
            get { return idsindacato; }
            set { idsindacato = value; OnPropertyChanged(nameof(IdSindacato)); }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        private int tipocalcolo;
        public int TipoCalcolo
        {
            get { return tipocalcolo; }
            set { tipocalcolo = value; OnPropertyChanged(nameof(TipoCalcolo)); }
        }

        private decimal valore;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }
  
        /// <summary>
        /// Nullable, so besides true and false it can stay unset, which is its state on a new
        /// profile.
        /// </summary>
        private bool? swforzamensilitaaggiuntive;
        public bool? swForzaMensilitaAggiuntive
        {
            get { return swforzamensilitaaggiuntive; }
            set { swforzamensilitaaggiuntive = value; OnPropertyChanged(nameof(swForzaMensilitaAggiuntive)); }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string error_empty_col_name = "Campo obbligatorio";
                string error_msg = null;

                // Zero counts as empty: a Valore of 0.00 marks the profile invalid for any column
                // queried, but only the Valore column gets the message.
                if (Valore == 0)
                {
                    IsValid = false;

                    if (columnName == nameof(Valore))
                        error_msg = error_empty_col_name;
                }
                return error_msg;
            }
        }
    }
}
