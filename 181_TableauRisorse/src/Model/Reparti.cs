/*
 * Holds one Reparti record and reports missing required values through IDataErrorInfo. Each setter
 * stores the value and calls OnPropertyChanged with the property name. The indexer checks
 * Descrizione and TipoProduzione every time it is asked about any column.
 */
using System;
using Libreria;
using System.ComponentModel;

namespace TableauRisorse.Model
{
    public class Reparti : ZENRELORModel, IDataErrorInfo
    {
        private int? id;
        private string? descrizione;
        private byte tipoproduzione;
        private int? deposito;
        private int? sottoconto;
        private byte? colonnapaytv;
        private byte? sezionale;
        private int? idparent;

        public int? Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [CifreIntere(1)]
        public byte TipoProduzione
        {
            get => tipoproduzione;
            set
            {
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }
        }

        public int? Deposito
        {
            get => deposito;
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        public int? Sottoconto
        {
            get => sottoconto;
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        [CifreIntere(2)]
        public byte? ColonnaPayTV
        {
            get => colonnapaytv;
            set
            {
                colonnapaytv = value;
                OnPropertyChanged("ColonnaPayTV");
            }
        }

        [CifreIntere(1)]
        public byte? Sezionale
        {
            get => sezionale;
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        public int? IdParent
        {
            get => idparent;
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        /// <summary>
        /// Error is always null, so only per-column messages from the indexer are reported.
        /// </summary>
        public string? Error => null;

        /// <summary>
        /// Every call recomputes IsValid over both rules but returns a message only for the column
        /// asked about. For example, with Descrizione empty and TipoProduzione 3, asking for
        /// TipoProduzione returns null yet leaves IsValid false. IsValid therefore describes the
        /// whole object after any call.
        /// </summary>
        public string? this[string columnName]
        {
            get
            {
                // IsValid is reset first so that a field which has been filled in clears an
                // earlier failure. Any failing rule below sets it back to false.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string? risultato = null;
                // IsNullOrEmpty accepts a string of spaces, so a Descrizione that looks blank
                // still passes.
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione)) risultato = errore;
                }
                // Because TipoProduzione is a non-nullable byte, bridator default of 0 stands for "not
                // chosen".
                if (TipoProduzione == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(TipoProduzione)) risultato = errore;
                }

          
                return risultato;
            }
        }
    }
}
