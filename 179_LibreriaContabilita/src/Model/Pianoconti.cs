/*
 * Stores one coded record with an optional IdParent number, an optional IdSchedeContabili number
 * and an optional loaded Schedecontabili object held in SchedaContabile. The class does not keep
 * IdSchedeContabili and SchedaContabile in step; each is set on its own. Every setter stores the
 * value and calls the inherited OnPropertyChanged. The IDataErrorInfo indexer requires a non-zero
 * Codice and a non-empty Descrizione, and on each call recomputes IsValid from both rules.
 */
using System.ComponentModel;
using Libreria;

namespace LibreriaContabilita.Model
{
    public class Pianoconti:ZENRELORModel, IDataErrorInfo
    {
        #region Campi
        
        /// <summary>
        /// Apart from id and codice, the fields are nullable and default to null. codice starts at
        /// 0, which fails validation.
        /// </summary>
        private int id;
        private int? idparent;
        private string? tipolivello;
        private int codice;
        private string? descrizione;
        private string? tipo;
        private string? natura;
        private string? clientefornitore;
        private bool? swcentrocosto;
        private int? idschedecontabili;
        private bool? precaricato;

        /// <summary>
        /// The object reference is separate from idschedecontabili; setting one does not update the
        /// other.
        /// </summary>
        private Schedecontabili? schedacontabile;



        #endregion Campi

        #region Proprietà

        /// <summary>
        /// Unlike in Dgcontabilita, Id is not validated here, so a record with Id 0 can still be
        /// valid.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        
        /// <summary>
        /// A bare number. Nothing here checks that it matches another record's Id or keeps it from
        /// equalling this record's own Id.
        /// </summary>
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged(nameof(IdParent));
            }
        }

        [LunghezzaMax(1)]
        public string? TipoLivello
        {
            get { return tipolivello; }
            set
            {
                tipolivello = value;
                OnPropertyChanged(nameof(TipoLivello));
            }
        }

        /// <summary>
        /// Required: only 0 is rejected, so a negative value such as -5 passes. The digit attribute
        /// is not checked by the indexer.
        /// </summary>
        [CifreIntere(6)]
        public int Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        [LunghezzaMax(50)]
        public string? Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        [LunghezzaMax(1)]
        public string? Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }

        [LunghezzaMax(1)]
        public string? Natura
        {
            get { return natura; }
            set
            {
                natura = value;
                OnPropertyChanged(nameof(Natura));
            }
        }

        [LunghezzaMax(1)]
        public string? ClienteFornitore
        {
            get { return clientefornitore; }
            set
            {
                clientefornitore = value;
                OnPropertyChanged(nameof(ClienteFornitore));
            }
        }

        
        public bool? swCentroCosto
        {
            get { return swcentrocosto; }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged(nameof(swCentroCosto));
            }
        }

        
        /// <summary>
        /// Changing this number leaves SchedaContabile as it was, and changing SchedaContabile
        /// leaves this number as it was.
        /// </summary>
        public int? IdSchedeContabili
        {
            get { return idschedecontabili; }
            set
            {
                idschedecontabili = value;
                OnPropertyChanged(nameof(IdSchedeContabili));
            }
        }

        
        public bool? Precaricato
        {
            get { return precaricato; }
            set
            {
                precaricato = value;
                OnPropertyChanged(nameof(Precaricato));
            }
        }

        #endregion Proprietà

        #region Proprietà di validazione
        /// <summary>
        /// Always null; messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so IsValid ends up false if either rule fails, even when
                // columnName names a different property or none.
                IsValid = true;
                string NonVuoto = "Campo obbligatorio";

                string result = null;
                if (Codice == 0)
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        result = NonVuoto;
                }

                // null and "" fail this check, but whitespace passes.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        result = NonVuoto;
                }

                return result;
            }
        }
        #endregion

        #region Proprietà DA CHIAVE IN UNA TABELLA VERSO L'ALTRA
        /// <summary>
        /// Notifies under its own name only; it raises nothing for IdSchedeContabili.
        /// </summary>
        public Schedecontabili? SchedaContabile
        {
            get { return schedacontabile; }
            set
            {
                schedacontabile = value;
                OnPropertyChanged(nameof(SchedaContabile));
            }
        }
        #endregion
    }
}
