/*
 * Bindable movement record: date, number, one-character type, payment-type id, amount,
 * description, user codes, registration date and time, a one-character state and an optional
 * PagamentoRegistratoreCassa. The constructor fills defaults, so a new instance starts with type
 * "P", state "I", today's date, the current time of day and InfoGlobali.CodiceUtente. Each setter
 * stores the value and calls OnPropertyChanged. The IDataErrorInfo indexer checks seven required
 * fields on every call, sets the inherited IsValid for the whole record and returns "Campo
 * obbligatorio" only for the asked column when it fails.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations.Schema;

using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Windows;
using System.ComponentModel.Design.Serialization;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.Model;
using Venditabanco.Model;
using System.Net.Sockets;
using LibreriaContabilita.Model;

namespace Venditabanco.Model
{
    public class Venditabancomovimenti : ZENRELORModel, IDataErrorInfo
    {
        int id;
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
        /// The indexer does not check Username, whereas Utente, filled in the constructor, is
        /// required.
        /// </summary>
        string username;
        [LunghezzaMax(20)]
        public string Username
        {
            get { return username; }
            set
            {
                username = value;
                OnPropertyChanged("Username");
            }
        }

        DateTime datamovimento;
        public DateTime DataMovimento
        {
            get { return datamovimento; }
            set
            {
                datamovimento = value;
                OnPropertyChanged("DataMovimento");
            }
        }

        /// <summary>
        /// NumeroMovimento gets no default, so it stays 0 and fails validation until assigned.
        /// </summary>
        int numeromovimento;
        [CifreIntere(6)]
        public int NumeroMovimento
        {
            get { return numeromovimento; }
            set
            {
                numeromovimento = value;
                OnPropertyChanged("NumeroMovimento");
            }
        }

        string tipomovimento;
        [LunghezzaMax(1)]
        public string TipoMovimento
        {
            get { return tipomovimento; }
            set
            {
                tipomovimento = value;
                OnPropertyChanged("TipoMovimento");
            }
        }

        int idtipoincasso;
        public int IdTipoIncasso
        {
            get { return idtipoincasso; }
            set
            {
                idtipoincasso = value;
                OnPropertyChanged("IdTipoIncasso");
            }
        }

        /// <summary>
        /// Non-nullable, and the indexer rejects exactly 0, so negative amounts validate: -20.00
        /// passes and 0.00 fails.
        /// </summary>
        decimal importo;
        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        string descrizionemovimento;
        [LunghezzaMax(50)]
        public string DescrizioneMovimento
        {
            get { return descrizionemovimento; }
            set
            {
                descrizionemovimento = value;
                OnPropertyChanged("DescrizioneMovimento");
            }
        }

        string utente;
        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }

        /// <summary>
        /// DataRegistrazione and OraRegistrazione are nullable and unchecked, so clearing them
        /// after construction still validates.
        /// </summary>
        DateTime? dataregistrazione;
        public DateTime? DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }

        TimeSpan? oraregistrazione;
        public TimeSpan? OraRegistrazione
        {
            get { return oraregistrazione; }
            set
            {
                oraregistrazione = value;
                OnPropertyChanged("OraRegistrazione");
            }
        }

        string swstato;
        [LunghezzaMax(1)]
        public string swStato
        {
            get { return swstato; }
            set
            {
                swstato = value;
                OnPropertyChanged("swStato");
            }
        }

        /// <summary>
        /// Defaults go through the setters and raise OnPropertyChanged for each property, except
        /// swStato. That value is written to its field directly and so raises no change
        /// notification.
        /// </summary>
        public Venditabancomovimenti()
        {
            TipoMovimento = "P";
            DataRegistrazione = DateTime.Today;
            OraRegistrazione = DateTime.Now.TimeOfDay;
            // Utente is taken from InfoGlobali.CodiceUtente at construction; if that is null or
            // empty, the Utente check fails until a value is set.
            Utente = InfoGlobali.CodiceUtente;
            swstato = "I";
        }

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
        /// <summary>
        /// All seven checks run whatever columnName is. For example, a fresh instance with only
        /// DataMovimento set still fails at least NumeroMovimento, IdTipoIncasso and Importo, so
        /// asking for DataMovimento returns null while IsValid ends false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                //Stringa da restituire in caso di errore
                string msgErrore = "Campo obbligatorio";

                //Stringa da restituire in caso di esito corretto
                string ammesso = null;

                // The constructor does not set DataMovimento, so it stays DateTime.MinValue, which
                // marks it as missing.
                if (this.DataMovimento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataMovimento")
                        ammesso = msgErrore;
                }

                if (this.NumeroMovimento == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroMovimento")
                        ammesso = msgErrore;
                }

                // TipoMovimento and swStato both get non-empty defaults, so they fail only if
                // later set to null or empty.
                if (string.IsNullOrEmpty(this.TipoMovimento))
                {
                    IsValid = false;
                    if (columnName == "TipoMovimento")
                        ammesso = msgErrore;
                }

                if (this.IdTipoIncasso == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTipoIncasso")
                        ammesso = msgErrore;
                }

                if (this.Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo")
                        ammesso = msgErrore;
                }

                if (string.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        ammesso = msgErrore;
                }

                if (string.IsNullOrEmpty(swStato))
                {
                    IsValid = false;
                    if (columnName == "swStato")
                        ammesso = msgErrore;
                }

                return ammesso;
            }
        }
        /// <summary>
        /// Nullable and not validated; null means no value was set.
        /// </summary>
        int? pagamentoregistratorecassa;
        public int? PagamentoRegistratoreCassa
        {
            get { return pagamentoregistratorecassa; }
            set
            {
                pagamentoregistratorecassa = value;
                OnPropertyChanged("PagamentoRegistratoreCassa");
            }
        }
    }
}
