/*
 * Describes one taxonomy node: its code, type, level parts, description, full code, an optional
 * IdParent, and a list of per-year Tassonomiabilanciesercizi rows. CodiceDescrizione is rebuilt on
 * each read from CodiceCompleto, Tassonomia and Descrizione. The Descrizione and CodiceCompleto
 * setters raise its change so bindings re-read it. The indexer requires Tassonomia and
 * Descrizione.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace SettoriAttivita.Model
{
    public class Tassonomiabilanci : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string tassonomia;
        private string tipo;
        private string livelloa;
        private string livelloi;
        /// <summary>
        /// A byte, so it holds 0 to 255 or null.
        /// </summary>
        private byte ? livellonum;
        private string livellolet;
        private string livellorigo;
        private string descrizione;
        private string codicecompleto;
        /// <summary>
        /// Nullable, so a node may have no IdParent.
        /// </summary>
        private int? idparent;
        private string codicedescrizione;
        private ObservableCollection<Tassonomiabilanciesercizi> listaanni;


        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        [LunghezzaMax(10)]
        public string Tassonomia
        {
            get { return tassonomia; }
            set
            {
                tassonomia = value;
                OnPropertyChanged(nameof(Tassonomia));
            }
        }

        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        [LunghezzaMax(1)]
        public string LivelloA
        {
            get { return livelloa; }
            set
            {
                livelloa = value;
                OnPropertyChanged(nameof(LivelloA));
            }
        }

        [LunghezzaMax(4)]
        public string LivelloI
        {
            get { return livelloi; }
            set
            {
                livelloi = value;
                OnPropertyChanged(nameof(LivelloI));
            }
        }

        [CifreIntere(2)]
        public byte? LivelloNum
        {
            get { return livellonum; }
            set
            {
                livellonum = value;
                OnPropertyChanged(nameof(LivelloNum));
            }
        }

        [LunghezzaMax(1)]
        public string LivelloLet
        {
            get { return livellolet; }
            set
            {
                livellolet = value;
                OnPropertyChanged(nameof(LivelloLet));
            }
        }

        [LunghezzaMax(1)]
        public string LivelloRigo
        {
            get { return livellorigo; }
            set
            {
                livellorigo = value;
                OnPropertyChanged(nameof(LivelloRigo));
            }
        }

        [LunghezzaMax(300)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
                // Also signals CodiceDescrizione, whose getter reads Descrizione.
                OnPropertyChanged(nameof(CodiceDescrizione));
            }
        }

        [LunghezzaMax(21)]
        public string CodiceCompleto
        {
            get { return codicecompleto; }
            set
            {
                codicecompleto = value;
                OnPropertyChanged(nameof(CodiceCompleto));
                // Also signals CodiceDescrizione, whose getter reads CodiceCompleto.
                OnPropertyChanged(nameof(CodiceDescrizione));
            }
        }

        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged(nameof(IdParent));
            }
        }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var error = "Campo obbligatorio";
                string result = null;

                // Both rules run on every call, so IsValid drops to false if either Tassonomia or
                // Descrizione is null or empty, whatever column is asked.
                if (String.IsNullOrEmpty(Tassonomia)) { IsValid = false; if (columnName == nameof(Tassonomia)) result = error; }
                if (String.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == nameof(Descrizione)) result = error; }
                return result;

            }
        }

        public string CodiceDescrizione
        {
            get
            {
                // The backing field is overwritten on every read, so a value stored through the
                // setter is replaced by the rebuilt text at the next get.
                codicedescrizione = string.Empty;
                if (!string.IsNullOrEmpty(CodiceCompleto))
                    codicedescrizione = CodiceCompleto.Substring(Tassonomia.Trim().Length) + "-";
                // With an empty CodiceCompleto only Descrizione remains. A null Descrizione
                // appends nothing, so the result can be an empty string.
                codicedescrizione += Descrizione;
                return codicedescrizione;
            }
            set
            {
                codicedescrizione = value;
                OnPropertyChanged(nameof(CodiceDescrizione));
            }
        }

        /// <summary>
        /// Not created here, so it stays null until assigned. Item changes raise the collection's
        /// own events, not this property's.
        /// </summary>
        public ObservableCollection<Tassonomiabilanciesercizi> ListaAnni
        {
            get { return listaanni; }
            set
            {
                listaanni = value;
                OnPropertyChanged(nameof(ListaAnni));
            }
        }
    }
}
