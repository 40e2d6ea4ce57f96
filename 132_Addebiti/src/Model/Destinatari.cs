/*
 * Holds a charge recipient tied to a booking: codes, room, description, stay dates, account and
 * charge-block flags, and the TassaSoggiorno amounts and exemption. Most properties store their
 * value and raise change notification through the inherited OnPropertyChanged. The
 * TassaSoggiornoDovuta setter also derives TassaSoggiornoResidua from the due and already paid
 * amounts, which makes the order in which those two are set matter.
 */
using Libreria;
using System;

namespace Addebiti.Model
{
    public class Destinatari : ZENRELORModel
    {
        int id;
        string codice;
        string camera;
        string descrizione;
        int? idanagrafica;
        string arrangiamento;
        int idstruttura;
        /// <summary>
        /// Plain ints hold 0 until assigned, whereas IdAnagrafica is nullable and holds null.
        /// </summary>
        int idprenotazione;
        bool swcontiseparati;
        /// <summary>
        /// Non-nullable stay dates: an unassigned one holds DateTime.MinValue rather than null.
        /// </summary>
        DateTime dataarrivo;
        DateTime datapartenza;
        bool swtassasoggiornoperconto;
        bool swtassasoggiornocapogruppo;
        string esenzionetassasoggiorno;
        /// <summary>
        /// Nullable date: null means no start date is set for the exemption.
        /// </summary>
        DateTime? decorrenzaesenzionetassasoggiorno;
        /// <summary>
        /// Nullable amounts; tassasoggiornoresidua is written by the TassaSoggiornoDovuta setter
        /// rather than computed on read.
        /// </summary>
        decimal? tassasoggiornoeffettuata;
        decimal? tassasoggiornodovuta;
        decimal? tassasoggiornoresidua;
        bool swescludiproduzione;
        bool? swbloccoaddebiti;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Camera
        {
            get
            {
                return camera;
            }

            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public int? IdAnagrafica
        {
            get
            {
                return idanagrafica;
            }

            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        public string Arrangiamento
        {
            get
            {
                return arrangiamento;
            }

            set
            {
                arrangiamento = value;
                OnPropertyChanged("Arrangiamento");
            }
        }

        public int IdStruttura
        {
            get
            {
                return idstruttura;
            }

            set
            {
                idstruttura = value;
                OnPropertyChanged("IdStruttura");
            }
        }

        public int IdPrenotazione
        {
            get
            {
                return idprenotazione;
            }

            set
            {
                idprenotazione = value;
                OnPropertyChanged("IdPrenotazione");
            }
        }

        public bool swContiSeparati
        {
            get
            {
                return swcontiseparati;
            }

            set
            {
                swcontiseparati = value;
                OnPropertyChanged("swContiSeparati");
            }
        }

        public DateTime DataArrivo
        {
            get
            {
                return dataarrivo;
            }

            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        public DateTime DataPartenza
        {
            get
            {
                return datapartenza;
            }

            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        public bool swTassaSoggiornoPerConto
        {
            get
            {
                return swtassasoggiornoperconto;
            }

            set
            {
                swtassasoggiornoperconto = value;
                OnPropertyChanged("swTassaSoggiornoPerConto");
            }
        }

        public bool swTassaSoggiornoCapogruppo
        {
            get
            {
                return swtassasoggiornocapogruppo;
            }

            set
            {
                swtassasoggiornocapogruppo = value;
                OnPropertyChanged("swTassaSoggiornoCapogruppo");
            }
        }

        public string EsenzioneTassaSoggiorno
        {
            get
            {
                return esenzionetassasoggiorno;
            }

            set
            {
                esenzionetassasoggiorno = value;
                OnPropertyChanged("EsenzioneTassaSoggiorno");
            }
        }

        public DateTime? DecorrenzaEsenzioneTassaSoggiorno
        {
            get
            {
                return decorrenzaesenzionetassasoggiorno;
            }

            set
            {
                decorrenzaesenzionetassasoggiorno = value;
                OnPropertyChanged("DecorrenzaEsenzioneTassaSoggiorno");
            }
        }

        /// <summary>
        /// Setting this does not touch TassaSoggiornoResidua, so it must hold its final value
        /// before TassaSoggiornoDovuta is assigned for the residual to reflect it.
        /// </summary>
        public decimal? TassaSoggiornoEffettuata
        {
            get
            {
                return tassasoggiornoeffettuata;
            }

            set
            {
                tassasoggiornoeffettuata = value;
                OnPropertyChanged("TassaSoggiornoEffettuata");
            }
        }

        public decimal? TassaSoggiornoDovuta
        {
            get
            {
                return tassasoggiornodovuta;
            }

            set
            {
                tassasoggiornodovuta = value;
                // Residua is recomputed from the new due amount and the current Effettuata through
                // FunzioniNumeriche.SottraiValore; because this runs before the notification
                // below, listeners see the TassaSoggiornoResidua change before the
                // TassaSoggiornoDovuta change.
                TassaSoggiornoResidua = FunzioniNumeriche.SottraiValore(TassaSoggiornoDovuta, TassaSoggiornoEffettuata);
                OnPropertyChanged("TassaSoggiornoDovuta");
                
            }
        }

        /// <summary>
        /// Has a public setter, so a direct assignment can replace the derived value; the next
        /// TassaSoggiornoDovuta assignment replaces it again.
        /// </summary>
        public decimal? TassaSoggiornoResidua
        {
            get
            {
                return tassasoggiornoresidua;
            }

            set
            {
                tassasoggiornoresidua = value;
                OnPropertyChanged("TassaSoggiornoResidua");
            }
        }

        public bool swEscludiProduzione
        {
            get
            {
                return swescludiproduzione;
            }

            set
            {
                swescludiproduzione = value;
                OnPropertyChanged("swEscludiProduzione");
            }
        }

        /// <summary>
        /// Auto-property with no OnPropertyChanged call, unlike the properties above; the same
        /// holds for swNR, DataPrenotazione and swTassaSoggiornoManuale, so bound views do not
        /// refresh when these change after binding.
        /// </summary>
        public bool swFullCredit { get; set; }

        /// <summary>
        /// Three-state flag: null is distinct from false, and callers decide how to treat it.
        /// </summary>
        public bool? swBloccoAddebiti
        {
            get
            {
                return swbloccoaddebiti;
            }

            set
            {
                swbloccoaddebiti = value;
                OnPropertyChanged("swBloccoAddebiti");
            }
        }

        public bool swNR { get; set; }

        public DateTime DataPrenotazione { get; set; }

        public bool swTassaSoggiornoManuale { get; set; }
    }
}
