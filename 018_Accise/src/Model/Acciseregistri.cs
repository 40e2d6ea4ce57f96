/*
 * Holds one excise register record as a bindable model. Each property setter stores the value in
 * its backing field and then raises OnPropertyChanged with the property's name, so bound views
 * refresh. Validation goes through the IDataErrorInfo indexer. The indexer checks only that
 * TipoRegistro is filled and updates the inherited IsValid flag on every call. The yearly protocol
 * entries hang off ListaEsercizi as Acciseregistrianno items, which carry their own validation.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;

namespace Accise.Model
{
    public class Acciseregistri : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string tiporegistro;
        /// <summary>
        /// Nullable, like the page, row, litre and flag fields below, so null means not set, while
        /// 0 or false is a real value.
        /// </summary>
        private DateTime? ultimadata;
        private int? ultimopagina;
        private int? ultimoriga;
        private decimal? litrianidriiniziali;
        private decimal? litriidratiiniziali;
        private decimal? litrianidrifinali;
        private decimal? litriidratifinali;
        private bool? swinviogiacenzeiniziali;
        private DateTime? datavaloriiniziali;
        private string descrizioneregistro;
        /// <summary>
        /// Starts null and nothing here creates the collection, so readers must handle null until a
        /// caller assigns one.
        /// </summary>
        private ObservableCollection<Acciseregistrianno> listaesercizi;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                // The string passed to OnPropertyChanged must match the property name exactly, or
                // bound views stop refreshing after a rename. The setter notifies even when the
                // new value equals the old one.
                OnPropertyChanged("Id");
            }
        }

        [Libreria.LunghezzaMax(1)]
        public string TipoRegistro
        {
            get => tiporegistro;
            set
            {
                tiporegistro = value;
                OnPropertyChanged("TipoRegistro");
            }
        }

        public DateTime? UltimaData 
        {
            get => ultimadata;
            set
            {
                ultimadata = value;
                OnPropertyChanged("UltimaData");
            }
        }

        [Libreria.CifreIntere(6)]
        public int? UltimoPagina
        {
            get => ultimopagina;
            set
            {
                ultimopagina = value;
                OnPropertyChanged("UltimoPagina");
            }
        }

        [Libreria.CifreIntere(6)]
        public int? UltimoRiga
        {
            get => ultimoriga; 
            set
            {
                ultimoriga = value;
                OnPropertyChanged("UltimoRiga");
            }
        }

        [Libreria.CifreIntere(9)]
        [Libreria.CifreDecimali(5)]
        public decimal? LitriAnidriIniziali 
        {
            get => litrianidriiniziali; 
            set
            {
                litrianidriiniziali = value;
                OnPropertyChanged("LitriAnidriIniziali");
            }
        }

        [Libreria.CifreIntere(9)]
        [Libreria.CifreDecimali(5)]
        public decimal? LitriIdratiIniziali 
        {
            get => litriidratiiniziali; 
            set
            {
                litriidratiiniziali = value;
                OnPropertyChanged("LitriIdratiIniziali");
            }
        }

        [Libreria.CifreIntere(9)]
        [Libreria.CifreDecimali(5)]
        public decimal? LitriAnidriFinali 
        {
            get => litrianidrifinali; 
            set
            {
                litrianidrifinali = value;
                OnPropertyChanged("LitriAnidriFinali");
            }
        }

        [Libreria.CifreIntere(9)]
        [Libreria.CifreDecimali(5)]
        public decimal? LitriIdratiFinali 
        {
            get => litriidratifinali; 
            set
            {
                litriidratifinali = value;
                OnPropertyChanged("LitriIdratiFinali");
            }
        }

        public bool? swInvioGiacenzeIniziali 
        {
            get => swinviogiacenzeiniziali; 
            set
            {
                swinviogiacenzeiniziali = value;
                OnPropertyChanged("swInvioGiacenzeIniziali");
            }
        }

        public DateTime? DataValoriIniziali 
        {
            get => datavaloriiniziali; 
            set
            {
                datavaloriiniziali = value;
                OnPropertyChanged("DataValoriIniziali");
            }
        }

        /// <summary>
        /// Always null, so no object-level error is reported; all messages come per column from the
        /// indexer.
        /// </summary>
        public string Error { get => null; }

        /// <summary>
        /// Binding asks for each bound column by name. IsValid is reset to true and then cleared
        /// whenever TipoRegistro is null or empty, whatever column was asked for, so after any call
        /// it describes the whole record. The message goes back only when columnName is
        /// "TipoRegistro". Example: with TipoRegistro empty, asking for "UltimaData" returns null
        /// yet leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Obbligo inserimento di tutti i campi obbligatori
                IsValid = true;
                string msgcampoobbligatorio = "Campo obbligatorio";
                string mesaggio = null;
                if (string.IsNullOrEmpty(TipoRegistro))
                {
                    IsValid = false;
                    if (columnName == "TipoRegistro") mesaggio = msgcampoobbligatorio;
                }
                return mesaggio;
            }

        }
        /// <summary>
        /// Not checked by the indexer, so it may stay null or empty without blocking IsValid.
        /// </summary>
        public string DescrizioneRegistro
        {
            get => descrizioneregistro;
            set
            {
                descrizioneregistro = value;
                OnPropertyChanged("DescrizioneRegistro");
            }
        }

        //Lista Tabella che gestisce il protocollo del registro
        public ObservableCollection<Acciseregistrianno> ListaEsercizi
        {
            get => listaesercizi;
            set
            {
                // Only replacing the whole collection raises this notification; adds and removes
                // inside it are signalled by the ObservableCollection itself through
                // CollectionChanged.
                listaesercizi = value;
                OnPropertyChanged("ListaEsercizi");
            }
        }

    }
}
