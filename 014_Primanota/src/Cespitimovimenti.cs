/*
 * Models movements on an asset and per-asset totals as change-notifying objects for data binding.
 * Cespitimovimenti stores one movement, and its IDataErrorInfo indexer reports required fields
 * that are missing and keeps IsValid up to date. TotaliCespite only holds figures that a caller
 * assigns. In both classes every setter writes its backing field and then calls OnPropertyChanged
 * with the property name.
 */
using System;
using Libreria;
using System.Windows;
using System.ComponentModel;
using Microsoft.EntityFrameworkCore;

namespace Primanota
{
    namespace Model
    {
        /// <summary>
        /// Every setter raises OnPropertyChanged with the property name as a literal string. A
        /// renamed property therefore needs its string changed too, or bound views stop refreshing.
        /// The event is raised even when the new value equals the old one.
        /// </summary>
        public class Cespitimovimenti : ZENRELORModel, IDataErrorInfo
        {
            /// <summary>
            /// Only the setters should write these fields, because assigning a field directly skips
            /// the change notification.
            /// </summary>
            private int id;
            private int idcespite;
            private string tipomovimento;
            private string descrizione;
            /// <summary>
            /// Non-nullable, so an unset movement date stays at DateTime.MinValue, which the
            /// indexer reports as missing.
            /// </summary>
            private DateTime datamovimento;
            private string numerodocumento;
            private int? idclifor;
            private int? protocolloiva;
            private int? protocolloivabis;
            private decimal valoremovimento;
            private decimal? valoreterreno;
            /// <summary>
            /// These flags are tri-state: null is distinct from false, and nothing here turns null
            /// into a default.
            /// </summary>
            private bool? swvaloreterrenoincluso;
            private decimal? aliquota;
            private bool? swaliquotamanuale;
            private bool? swvenditaparziale;
            private bool? swregistro;
            private int? idprimanota;
            private DateTime? datainizioutilizzo;
            public int Id
            {
                get { return id; }
                set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
            }

            public int IdCespite
            {
                get { return idcespite; }
                set
                {
                    idcespite = value;
                    OnPropertyChanged("IdCespite");
                }
            }

            /// <summary>
            /// The attribute argument, here 2, is only metadata on the property; the setter itself
            /// stores a string of any length.
            /// </summary>
            [LunghezzaMax(2)]
            public string TipoMovimento
            {
                get { return tipomovimento; }
                set
                {
                    tipomovimento = value;
                    OnPropertyChanged("TipoMovimento");
                }
            }

            [LunghezzaMax(100)]
            public string Descrizione
            {
                get { return descrizione; }
                set
                {
                    descrizione = value;
                    OnPropertyChanged("Descrizione");
                }
            }

            public DateTime DataMovimento
            {
                get { return datamovimento; }
                set
                {
                    datamovimento = value;
                    OnPropertyChanged("DataMovimento");
                }
            }

            [LunghezzaMax(10)]
            public string NumeroDocumento
            {
                get { return numerodocumento; }
                set
                {
                    numerodocumento = value;
                    OnPropertyChanged("NumeroDocumento");
                }
            }

            public int? IdClifor
            {
                get { return idclifor; }
                set
                {
                    idclifor = value;
                    OnPropertyChanged("IdClifor");
                }
            }


            /// <summary>
            /// Nullable. The setter does not check the value against the 6 given to the attribute;
            /// negative numbers are stored as well.
            /// </summary>
            [CifreIntere(6)]
            public int? ProtocolloIva
            {
                get { return protocolloiva; }
                set
                {
                    protocolloiva = value;
                    OnPropertyChanged("ProtocolloIva");
                }
            }


            [CifreIntere(2)]
            public int? ProtocolloIvaBis
            {
                get { return protocolloivabis; }
                set
                {
                    protocolloivabis = value;
                    OnPropertyChanged("ProtocolloIvaBis");
                }
            }


            /// <summary>
            /// Declared non-nullable, so it starts at 0, and the indexer treats that 0 as a missing
            /// value.
            /// </summary>
            [CifreIntere(8), CifreDecimali(2)]
            public decimal ValoreMovimento
            {
                get { return valoremovimento; }
                set
                {
                    valoremovimento = value;
                    OnPropertyChanged("ValoreMovimento");
                }
            }


            /// <summary>
            /// Nullable, unlike ValoreMovimento. No code here links it to swValoreTerrenoIncluso or
            /// to ValoreMovimento.
            /// </summary>
            [CifreIntere(8), CifreDecimali(2)]
            public decimal? ValoreTerreno
            {
                get { return valoreterreno; }
                set
                {
                    valoreterreno = value;
                    OnPropertyChanged("ValoreTerreno");
                }
            }

            public bool? swValoreTerrenoIncluso
            {
                get { return swvaloreterrenoincluso; }
                set
                {
                    swvaloreterrenoincluso = value;
                    OnPropertyChanged("swValoreTerrenoIncluso");
                }
            }


            /// <summary>
            /// Nullable. Setting it does not change swAliquotaManuale, and setting that flag does
            /// not change it.
            /// </summary>
            [CifreIntere(3), CifreDecimali(2)]
            public decimal? Aliquota
            {
                get { return aliquota; }
                set
                {
                    aliquota = value;
                    OnPropertyChanged("Aliquota");
                }
            }

            public bool? swAliquotaManuale
            {
                get { return swaliquotamanuale; }
                set
                {
                    swaliquotamanuale = value;
                    OnPropertyChanged("swAliquotaManuale");
                }
            }

            public bool? swVenditaParziale
            {
                get { return swvenditaparziale; }
                set
                {
                    swvenditaparziale = value;
                    OnPropertyChanged("swVenditaParziale");
                }
            }

            public bool? swRegistro
            {
                get { return swregistro; }
                set
                {
                    swregistro = value;
                    OnPropertyChanged("swRegistro");
                }
            }

            /// <summary>
            /// Nullable link id that stays null until a caller assigns it; the indexer does not
            /// require it.
            /// </summary>
            public int? IdPrimaNota
            {
                get { return idprimanota; }
                set
                {
                    idprimanota = value;
                    OnPropertyChanged("IdPrimaNota");
                }
            }


            public DateTime? DataInizioUtilizzo
            {
                get { return datainizioutilizzo; }
                set
                {
                    datainizioutilizzo = value;
                    OnPropertyChanged("DataInizioUtilizzo");
                }
            }
            /*
             * IDataErrorInfo interface
            */
            public string Error => null;
            /// <summary>
            /// Each call first sets IsValid to true and then tests all four required fields,
            /// whatever columnName is, so afterwards IsValid reflects the whole object. A message
            /// is returned only for the failing field that matches columnName. Error always returns
            /// null, so there is no object-level message.
            /// </summary>
            public string this[string columnName]
            {
                get
                {
                    // The reset must come first; without it, one earlier failure would leave
                    // IsValid false even after the field is corrected.
                    IsValid = true;
                    const string msg = "Campo obbligatorio";
                    string errorMsg = null;
                    // Null and empty both fail, but a whitespace-only value such as " " passes.
                    if (String.IsNullOrEmpty(TipoMovimento))
                    {
                        IsValid = false;
                        if (columnName == "TipoMovimento")
                            errorMsg = msg;
                    }
                    if (String.IsNullOrEmpty(Descrizione))
                    {
                        IsValid = false;
                        // Example: TipoMovimento is empty and Descrizione is set. A call for
                        // "Descrizione" returns null, yet IsValid ends false because of
                        // TipoMovimento.
                        if (columnName == "Descrizione")
                            errorMsg = msg;
                    }
                    // DateTime.MinValue is the default of the non-nullable field, so here it means
                    // a date that was never assigned.
                    if (DataMovimento == DateTime.MinValue)
                    {
                        IsValid = false;
                        if (columnName == "DataMovimento")
                            errorMsg = msg;
                    }
                    // Only exactly zero is rejected; any negative amount passes this check.
                    if (ValoreMovimento == 0)
                    {
                        IsValid = false;
                        if (columnName == "ValoreMovimento")
                            errorMsg = msg;
                    }
                    // At most one test matches columnName, so their order does not change the
                    // returned message; a column name not tested here returns null.
                    return errorMsg;
                }
            }

            /// <summary>
            /// The indexer does not check this value; its setter follows the same store-then-notify
            /// pattern.
            /// </summary>
            private string codicecespite;
            public string CodiceCespite
            {
                get { return codicecespite; }
                set
                { 
                    codicecespite = value;
                    OnPropertyChanged("CodiceCespite");
                }
            }
        }

        /// <summary>
        /// Aggregated figures for one asset, raised through ZENRELORModel for display. Nothing here
        /// computes the totals, so ValoreLordo and ValoreNetto hold whatever the caller assigns.
        /// </summary>
        public class TotaliCespite : ZENRELORModel
        {
            /// <summary>
            /// All backing fields are non-nullable. An untouched decimal reads 0 and an untouched
            /// DateTime reads DateTime.MinValue, so "zero" cannot be told apart from "not set".
            /// </summary>
            private decimal acquisto;
            private DateTime dataacquisto;
            private DateTime datainizioutilizzo;
            /// <summary>
            /// Holds a plain int year, not a date, and reads 0 when never assigned.
            /// </summary>
            private int annoultimoammortamento;
            private decimal rivalutazioni;
            private decimal svalutazioni;
            private decimal plusvalenzereinvestite;
            private decimal speseincrementative;
            private decimal notecredito;
            private decimal valorelordo;
            private decimal fondoordinario;
            private decimal fondoanticipato;
            private decimal nondeducibile;
            private decimal vendite;
            private decimal perdite;
            private decimal minusvalenze;
            private decimal plusvalenze;
            private decimal valorenetto;
            private string tipobene;
            private int percentualealiquota;
            private DateTime dataacquistoalienazione;

            public decimal Acquisto
            {
                get { return acquisto; }
                set
                {
                    acquisto = value;
                    OnPropertyChanged("Acquisto");
                }
            }

            public DateTime DataAcquisto
            {
                get { return dataacquisto; }
                set
                {
                    dataacquisto = value;
                    OnPropertyChanged("DataAcquisto");
                }
            }

            public DateTime DataInizioUtilizzo
            {
                get { return datainizioutilizzo; }
                set
                {
                    datainizioutilizzo = value;
                    OnPropertyChanged("DataInizioUtilizzo");
                }
            }

            public int AnnoUltimoAmmortamento
            {
                get { return annoultimoammortamento; }
                set
                {
                    annoultimoammortamento = value;
                    OnPropertyChanged("AnnoUltimoAmmortamento");
                }
            }

            public decimal Rivalutazioni
            {
                get { return rivalutazioni; }
                set
                {
                    rivalutazioni = value;
                    OnPropertyChanged("Rivalutazioni");
                }
            }

            public decimal Svalutazioni
            {
                get { return svalutazioni; }
                set
                {
                    svalutazioni = value;
                    OnPropertyChanged("Svalutazioni");
                }
            }

            public decimal PlusvalenzeReinvestite
            {
                get { return plusvalenzereinvestite; }
                set
                {
                    plusvalenzereinvestite = value;
                    OnPropertyChanged("PlusvalenzeReinvestite");
                }
            }

            public decimal SpeseIncrementative
            {
                get { return speseincrementative; }
                set
                {
                    speseincrementative = value;
                    OnPropertyChanged("SpeseIncrementative");
                }
            }

            public decimal NoteCredito
            {
                get { return notecredito; }
                set
                {
                    notecredito = value;
                    OnPropertyChanged("NoteCredito");
                }
            }

            /// <summary>
            /// Assigning Acquisto, Rivalutazioni or the other inputs does not update this value;
            /// the caller must reassign it.
            /// </summary>
            public decimal ValoreLordo
            {
                get { return valorelordo; }
                set
                {
                    valorelordo = value;
                    OnPropertyChanged("ValoreLordo");
                }
            }

            public decimal FondoOrdinario
            {
                get { return fondoordinario; }
                set
                {
                    fondoordinario = value;
                    OnPropertyChanged("FondoOrdinario");
                }
            }

            public decimal FondoAnticipato
            {
                get { return fondoanticipato; }
                set
                {
                    fondoanticipato = value;
                    OnPropertyChanged("FondoAnticipato");
                }
            }

            public decimal NonDeducibile
            {
                get { return nondeducibile; }
                set
                {
                    nondeducibile = value;
                    OnPropertyChanged("NonDeducibile");
                }
            }

            public decimal Vendite
            {
                get { return vendite; }
                set
                {
                    vendite = value;
                    OnPropertyChanged("Vendite");
                }
            }

            public decimal Perdite
            {
                get { return perdite; }
                set
                {
                    perdite = value;
                    OnPropertyChanged("Perdite");
                }
            }

            public decimal Minusvalenze
            {
                get { return minusvalenze; }
                set
                {
                    minusvalenze = value;
                    OnPropertyChanged("Minusvalenze");
                }
            }

            public decimal Plusvalenze
            {
                get { return plusvalenze; }
                set
                {
                    plusvalenze = value;
                    OnPropertyChanged("Plusvalenze");
                }
            }

            /// <summary>
            /// Independent of the fund, sale and loss fields. A caller that changes those must also
            /// reassign this value to keep them consistent.
            /// </summary>
            public decimal ValoreNetto
            {
                get { return valorenetto; }
                set
                {
                    valorenetto = value;
                    OnPropertyChanged("ValoreNetto");
                }
            }

            public string TipoBene
            {
                get { return tipobene; }
                set
                {
                    tipobene = value;
                    OnPropertyChanged("TipoBene");
                }
            }

            /// <summary>
            /// This is an int, unlike the decimal? Aliquota on Cespitimovimenti, so a value copied
            /// from there must be converted and cannot keep a fractional part.
            /// </summary>
            public int PercentualeAliquota
            {
                get { return percentualealiquota; }
                set
                {
                    percentualealiquota = value;
                    OnPropertyChanged("PercentualeAliquota");
                }
            }

            /// <summary>
            /// Non-nullable, so when no date is assigned it holds DateTime.MinValue.
            /// </summary>
            public DateTime DataAcquistoAlienazione
            {
                get { return dataacquistoalienazione; }
                set
                {
                    dataacquistoalienazione = value;
                    OnPropertyChanged("DataAcquistoAlienazione");
                }
            }
        }
    }
}
