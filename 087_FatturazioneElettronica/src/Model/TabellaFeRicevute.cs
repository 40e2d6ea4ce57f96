/*
 * A receipt row bound to a Tabellafe record through IdTabellaFe, deriving from ZENRELORModel.
 * Every property except FileJson stores into its private field and then passes its own name to the
 * inherited OnPropertyChanged. Nothing here fills or validates the values.
 */
using Libreria;
using System;

namespace FatturazioneElettronica.Model
{
    public class Tabellafericevute : ZENRELORModel
    {
        private int id;
        private int idtabellafe;
        private string receiptguid;
        private string tipomessaggio;
        private DateTime datascarico;
        private string nomefile;
        private string resultorrejectreason;
        private bool? swscaricato;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public int IdTabellaFe
        {
            get => idtabellafe;
            set
            {
                idtabellafe = value;
                OnPropertyChanged(nameof(IdTabellaFe));
            }
        }

        [LunghezzaMax(50)]
        public string ReceiptGuid
        {
            get => receiptguid;
            set
            {
                receiptguid = value;
                OnPropertyChanged(nameof(ReceiptGuid));
            }
        }

        [LunghezzaMax(2)]
        public string TipoMessaggio
        {
            get => tipomessaggio;
            set
            {
                tipomessaggio = value;
                OnPropertyChanged(nameof(TipoMessaggio));
            }
        }

        /// <summary>
        /// A non-nullable DateTime, so an unset row holds DateTime.MinValue rather than null.
        /// Callers must treat that value as "no download date".
        /// </summary>
        public DateTime DataScarico
        {
            get => datascarico;
            set
            {
                datascarico = value;
                OnPropertyChanged(nameof(DataScarico));
            }
        }

        [LunghezzaMax(50)]
        public string NomeFile
        {
            get => nomefile;
            set
            {
                nomefile = value;
                OnPropertyChanged(nameof(NomeFile));
            }
        }

        [LunghezzaMax(100)]
        public string ResultOrRejectReason
        {
            get => resultorrejectreason;
            set
            {
                resultorrejectreason = value;
                OnPropertyChanged(nameof(ResultOrRejectReason));
            }
        }
        /// <summary>
        /// A nullable bool with three states: true, false and unset.
        /// </summary>
        public bool? swScaricato
        {
            get => swscaricato;
            set
            {
                swscaricato = value;
                OnPropertyChanged(nameof(swScaricato));
            }
        }
        /// <summary>
        /// Unlike the other properties, this is an auto-property with no backing field and no
        /// OnPropertyChanged call, so changing it raises no notification.
        /// </summary>
        public string FileJson { get; set; }
    }
}
