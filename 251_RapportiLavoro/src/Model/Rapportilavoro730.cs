using System;
using System.ComponentModel;
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Bindable model: every settable property follows the same pattern of storing the value and
    /// then calling OnPropertyChanged with the property's name as a string literal. Renaming a
    /// property without changing its literal would silently stop notifications for it, because
    /// nothing ties the string to the member. Validation errors are reported per field through the
    /// indexer below; Error adds no object-level message.
    /// </summary>
    public class Rapportilavoro730 : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }

        /// <summary>
        /// Anno is a plain int, so a new instance starts at zero and stays invalid in the indexer
        /// until a year is assigned.
        /// </summary>
        private int anno;
        public int Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Plain stored amount with a Coniuge twin just below; neither is derived from other fields
        /// nor checked by the indexer.
        /// </summary>
        private int? irpefdatrattenere;
        [CifreIntere(5)]
        public int? IrpefDaTrattenere
        {
            get { return irpefdatrattenere; }
            set
            {
                irpefdatrattenere = value;
                OnPropertyChanged("IrpefDaTrattenere");
            }
        }

        private int? irpefdatrattenereconiuge;
        [CifreIntere(5)]
        public int? IrpefDaTrattenereConiuge
        {
            get { return irpefdatrattenereconiuge; }
            set
            {
                irpefdatrattenereconiuge = value;
                OnPropertyChanged("IrpefDaTrattenereConiuge");
            }
        }

        private int? irpefdarimborsare;
        [CifreIntere(5)]
        public int? IrpefDaRimborsare
        {
            get { return irpefdarimborsareo.ToInt() + irpefdarimborsarei.ToInt(); }
            set
            {
                irpefdarimborsare = value;
                OnPropertyChanged("IrpefDaRimborsare");
            }
        }

        private int? irpefdarimborsareo;
        [CifreIntere(5)]
        public int? IrpefDaRimborsareO
        {
            get { return irpefdarimborsareo; }
            set
            {
                irpefdarimborsareo = value;
                OnPropertyChanged("IrpefDaRimborsareO");
                // The total IrpefDaRimborsare depends on this field through its getter, so it is
                // notified here as well; dropping this call would leave a bound view showing a
                // stale total.
                OnPropertyChanged("IrpefDaRimborsare");
            }
        }

        private int? irpefdarimborsarei;
        [CifreIntere(5)]
        public int? IrpefDaRimborsareI
        {
            get { return irpefdarimborsarei; }
            set
            {
                irpefdarimborsarei = value;
                OnPropertyChanged("IrpefDaRimborsareI");
                OnPropertyChanged("IrpefDaRimborsare");
            }
        }

        private int? irpefdarimborsareconiuge;
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiuge
        {
            // Coniuge total, built the same way as IrpefDaRimborsare but from the ConiugeO and
            // ConiugeI fields; parts of 0 and 45 give 45.
            get { return irpefdarimborsareconiugeo.ToInt() + irpefdarimborsareconiugei.ToInt(); }
            set
            {
                irpefdarimborsareconiuge = value;
                OnPropertyChanged("IrpefDaRimborsareConiuge");
            }
        }

        private int? irpefdarimborsareconiugeo;
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiugeO
        {
            get { return irpefdarimborsareconiugeo; }
            set
            {
                irpefdarimborsareconiugeo = value;
                OnPropertyChanged("IrpefDaRimborsareConiugeO");
                // Notifies the Coniuge total, whose getter reads this field.
                OnPropertyChanged("IrpefDaRimborsareConiuge");
            }
        }

        private int? irpefdarimborsareconiugei;
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiugeI
        {
            get { return irpefdarimborsareconiugei; }
            set
            {
                irpefdarimborsareconiugei = value;
                OnPropertyChanged("IrpefDaRimborsareConiugeI");
                OnPropertyChanged("IrpefDaRimborsareConiuge");
            }
        }

        /// <summary>
        /// Regional codes are int? marked CifreIntere(2), while the municipal codes further down
        /// are strings marked LunghezzaMax(4); each code sits next to the amount it goes with.
        /// </summary>
        private int? codaddizregionaledatrattenere;
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenere
        {
            get { return codaddizregionaledatrattenere; }
            set
            {
                codaddizregionaledatrattenere = value;
                OnPropertyChanged("CodAddizRegionaleDaTrattenere");
            }
        }

        private int? addizregionaledatrattenere;
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenere
        {
            get { return addizregionaledatrattenere; }
            set
            {
                addizregionaledatrattenere = value;
                OnPropertyChanged("AddizRegionaleDaTrattenere");
            }
        }

        /// <summary>
        /// Coniuge counterpart of the regional code; the indexer does not check any of these codes.
        /// </summary>
        private int? codaddizregionaledatrattenereconiuge;
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenereConiuge
        {
            get { return codaddizregionaledatrattenereconiuge; }
            set
            {
                codaddizregionaledatrattenereconiuge = value;
                OnPropertyChanged("CodAddizRegionaleDaTrattenereConiuge");
            }
        }

        private int? addizregionaledatrattenereconiuge;
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenereConiuge
        {
            get { return addizregionaledatrattenereconiuge; }
            set
            {
                addizregionaledatrattenereconiuge = value;
                OnPropertyChanged("AddizRegionaleDaTrattenereConiuge");
            }
        }

        /// <summary>
        /// Code for the regional refund whose amount is the computed AddizRegionaleDaRimborsare
        /// below.
        /// </summary>
        private int? codaddizregionaledarimborsare;
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsare
        {
            get { return codaddizregionaledarimborsare; }
            set
            {
                codaddizregionaledarimborsare = value;
                OnPropertyChanged("CodAddizRegionaleDaRimborsare");
            }
        }

        private int? addizregionaledarimborsare;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsare
        {
            get { return addizregionaledarimborsareo.ToInt() + addizregionaledarimborsarei.ToInt(); }
            set
            {
                addizregionaledarimborsare = value;
                OnPropertyChanged("AddizRegionaleDaRimborsare");
            }
        }

        private int? addizregionaledarimborsareo;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareO
        {
            get { return addizregionaledarimborsareo; }
            set
            {
                // This part changes AddizRegionaleDaRimborsare, which is notified so bridator bindings
                // refresh.
                addizregionaledarimborsareo = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareO");
                OnPropertyChanged("AddizRegionaleDaRimborsare");
            }
        }

        private int? addizregionaledarimborsarei;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareI
        {
            get { return addizregionaledarimborsarei; }
            set
            {
                // This part changes AddizRegionaleDaRimborsare, which is notified so bridator bindings
                // refresh.
                addizregionaledarimborsarei = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareI");
                OnPropertyChanged("AddizRegionaleDaRimborsare");
            }
        }

        /// <summary>
        /// Coniuge code for the regional refund, kept separate from the taxpayer code above.
        /// </summary>
        private int? codaddizregionaledarimborsareconiuge;
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsareConiuge
        {
            get { return codaddizregionaledarimborsareconiuge; }
            set
            {
                codaddizregionaledarimborsareconiuge = value;
                OnPropertyChanged("CodAddizRegionaleDaRimborsareConiuge");
            }
        }

        private int? addizregionaledarimborsareconiuge;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiuge
        {
            // Coniuge regional refund total, summed on read from its ConiugeO and ConiugeI fields.
            get { return addizregionaledarimborsareconiugeo.ToInt() + addizregionaledarimborsareconiugei.ToInt(); }
            set
            {
                addizregionaledarimborsareconiuge = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiuge");
            }
        }


        private int? addizregionaledarimborsareconiugeo;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiugeO
        {
            get { return addizregionaledarimborsareconiugeo; }
            set
            {
                addizregionaledarimborsareconiugeo = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiugeO");
                // Raises the change for the Coniuge regional total because that getter reads this
                // field.
                OnPropertyChanged("AddizRegionaleDaRimborsareConiuge");
            }
        }

        private int? addizregionaledarimborsareconiugei;
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiugeI
        {
            get { return addizregionaledarimborsareconiugei; }
            set
            {
                addizregionaledarimborsareconiugei = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiugeI");
                OnPropertyChanged("AddizRegionaleDaRimborsareConiuge");
            }
        }

        /// <summary>
        /// Municipal codes are strings, so null and an empty string are both possible values; this
        /// class does not check either.
        /// </summary>
        private string codaddizcomunaledatrattenere;
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaTrattenere
        {
            get { return codaddizcomunaledatrattenere; }
            set
            {
                codaddizcomunaledatrattenere = value;
                OnPropertyChanged("CodAddizComunaleDaTrattenere");
            }
        }

        /// <summary>
        /// Stored municipal amount to withhold, paired with the code just above.
        /// </summary>
        private int? addizcomunaledatrattenere;
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenere
        {
            get { return addizcomunaledatrattenere; }
            set
            {
                addizcomunaledatrattenere = value;
                OnPropertyChanged("AddizComunaleDaTrattenere");
            }
        }

        /// <summary>
        /// Coniuge municipal code to withhold, stored as a string like the taxpayer one.
        /// </summary>
        private string codaddizcomunaledatrattenereconiuge;
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaTrattenereConiuge
        {
            get { return codaddizcomunaledatrattenereconiuge; }
            set
            {
                codaddizcomunaledatrattenereconiuge = value;
                OnPropertyChanged("CodAddizComunaleDaTrattenereConiuge");
            }
        }

        private int? addizcomunaledatrattenereconiuge;
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenereConiuge
        {
            get { return addizcomunaledatrattenereconiuge; }
            set
            {
                addizcomunaledatrattenereconiuge = value;
                OnPropertyChanged("AddizComunaleDaTrattenereConiuge");
            }
        }

        /// <summary>
        /// Code for the computed municipal refund AddizComunaleDaRimborsare.
        /// </summary>
        private string codaddizcomunaledarimborsare;
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaRimborsare
        {
            get { return codaddizcomunaledarimborsare; }
            set
            {
                codaddizcomunaledarimborsare = value;
                OnPropertyChanged("CodAddizComunaleDaRimborsare");
            }
        }

        private int? addizcomunaledarimborsare;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsare
        {
            // Municipal refund total computed on read; parts 60 and 15 give 75.
            get { return addizcomunaledarimborsareo.ToInt() + addizcomunaledarimborsarei.ToInt(); }
            set
            {
                addizcomunaledarimborsare = value;
                OnPropertyChanged("AddizComunaleDaRimborsare");
            }
        }

        private int? addizcomunaledarimborsareo;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareO
        {
            get { return addizcomunaledarimborsareo; }
            set
            {
                addizcomunaledarimborsareo = value;
                OnPropertyChanged("AddizComunaleDaRimborsareO");
                // Notifies the municipal refund total, whose value depends on this part.
                OnPropertyChanged("AddizComunaleDaRimborsare");
            }
        }

        private int? addizcomunaledarimborsarei;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareI
        {
            get { return addizcomunaledarimborsarei; }
            set
            {
                addizcomunaledarimborsarei = value;
                OnPropertyChanged("AddizComunaleDaRimborsareI");
                OnPropertyChanged("AddizComunaleDaRimborsare");
            }
        }

        private string codaddizcomunaledarimborsareconiuge;
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaRimborsareConiuge
        {
            get { return codaddizcomunaledarimborsareconiuge; }
            set
            {
                codaddizcomunaledarimborsareconiuge = value;
                OnPropertyChanged("CodAddizComunaleDaRimborsareConiuge");
            }
        }

        /// <summary>
        /// Coniuge municipal refund total, following the same O-plus-I rule.
        /// </summary>
        private int? addizcomunaledarimborsareconiuge;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiuge
        {
            // Recomputed on each read, so it always reflects the current ConiugeO and ConiugeI
            // fields.
            get { return addizcomunaledarimborsareconiugeo.ToInt() + addizcomunaledarimborsareconiugei.ToInt(); }
            set
            {
                addizcomunaledarimborsareconiuge = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiuge");
            }
        }


        private int? addizcomunaledarimborsareconiugeo;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiugeO
        {
            get { return addizcomunaledarimborsareconiugeo; }
            set
            {
                addizcomunaledarimborsareconiugeo = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiugeO");
                // Notifies the Coniuge municipal total that reads this part.
                OnPropertyChanged("AddizComunaleDaRimborsareConiuge");
            }
        }

        private int? addizcomunaledarimborsareconiugei;
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiugeI
        {
            get { return addizcomunaledarimborsareconiugei; }
            set
            {
                addizcomunaledarimborsareconiugei = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiugeI");
                OnPropertyChanged("AddizComunaleDaRimborsareConiuge");
            }
        }

        /// <summary>
        /// First advance instalment as a stored amount; it has a Coniuge twin and is not derived
        /// from other fields.
        /// </summary>
        private int? primarataacconto;
        [CifreIntere(5)]
        public int? PrimaRataAcconto
        {
            get { return primarataacconto; }
            set
            {
                primarataacconto = value;
                OnPropertyChanged("PrimaRataAcconto");
            }
        }

        private int? primarataaccontoconiuge;
        [CifreIntere(5)]
        public int? PrimaRataAccontoConiuge
        {
            get { return primarataaccontoconiuge; }
            set
            {
                primarataaccontoconiuge = value;
                OnPropertyChanged("PrimaRataAccontoConiuge");
            }
        }

        /// <summary>
        /// Current second advance instalment; the value before a recalculation is kept separately
        /// in SecondaRataAccontoAnteRicalcolo and shown by SecondaRataAccontoToolTip.
        /// </summary>
        private int? secondarataacconto;
        [CifreIntere(5)]
        public int? SecondaRataAcconto
        {
            get { return secondarataacconto; }
            set
            {
                secondarataacconto = value;
                OnPropertyChanged("SecondaRataAcconto");
            }
        }

        /// <summary>
        /// Coniuge second instalment, with its own pre-recalculation value in
        /// SecondaRataAccontoConiugeAnteRicalcolo.
        /// </summary>
        private int? secondarataaccontoconiuge;
        [CifreIntere(5)]
        public int? SecondaRataAccontoConiuge
        {
            get { return secondarataaccontoconiuge; }
            set
            {
                secondarataaccontoconiuge = value;
                OnPropertyChanged("SecondaRataAccontoConiuge");
            }
        }

        private int? accontotassazioneseparata;
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparata
        {
            get => accontotassazioneseparatao.ToInt() - rimborsotassazioneseparatai.ToInt(); 
            set
            {
                accontotassazioneseparata = value;
                OnPropertyChanged("AccontoTassazioneSeparata");
            }
        }

        private int? accontotassazioneseparataconiuge;
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataConiuge
        {
            // Coniuge version of the same difference, built from the ConiugeO advance and the
            // ConiugeI refund.
            get => accontotassazioneseparataconiugeo.ToInt() - rimborsotassazioneseparataconiugei.ToInt();
            set
            {
                accontotassazioneseparataconiuge = value;
                OnPropertyChanged("AccontoTassazioneSeparataConiuge");
            }
        }

        private int? accontotassazioneseparatao;
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataO
        {
            get { return accontotassazioneseparatao; }
            set
            {
                accontotassazioneseparatao = value;
                OnPropertyChanged("AccontoTassazioneSeparataO");
                // Notifies AccontoTassazioneSeparata, which reads this field in its getter.
                OnPropertyChanged("AccontoTassazioneSeparata");
            }
        }

        private int? rimborsotassazioneseparatai;
        [CifreIntere(5)]
        public int? RimborsoTassazioneSeparataI
        {
            get { return rimborsotassazioneseparatai; }
            set
            {
                rimborsotassazioneseparatai = value;
                OnPropertyChanged("RimborsoTassazioneSeparataI");
                // The refund part has no total of its own; changing it alters
                // AccontoTassazioneSeparata, so that property is notified instead.
                OnPropertyChanged("AccontoTassazioneSeparata");
            }
        }

        private int? accontotassazioneseparataconiugeo;
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataConiugeO
        {
            get { return accontotassazioneseparataconiugeo; }
            set
            {
                accontotassazioneseparataconiugeo = value;
                OnPropertyChanged("AccontoTassazioneSeparataConiugeO");
                // Refreshes the Coniuge difference that subtracts the refund from this part.
                OnPropertyChanged("AccontoTassazioneSeparataConiuge");
            }
        }

        private int? rimborsotassazioneseparataconiugei;
        [CifreIntere(5)]
        public int? RimborsoTassazioneSeparataConiugeI
        {
            get { return rimborsotassazioneseparataconiugei; }
            set
            {
                rimborsotassazioneseparataconiugei = value;
                OnPropertyChanged("RimborsoTassazioneSeparataConiugeI");
                // Changing the Coniuge refund changes AccontoTassazioneSeparataConiuge, so that
                // property is notified.
                OnPropertyChanged("AccontoTassazioneSeparataConiuge");
            }
        }

        /// <summary>
        /// Municipal advance code, a string like the other municipal codes, paired with
        /// AccontoComunaleDaTrattenere.
        /// </summary>
        private string codaccontocomunaledatrattenere;
        [LunghezzaMax(4)]
        public string CodAccontoComunaleDaTrattenere
        {
            get { return codaccontocomunaledatrattenere; }
            set
            {
                codaccontocomunaledatrattenere = value;
                OnPropertyChanged("CodAccontoComunaleDaTrattenere");
            }
        }

        private int? accontocomunaledatrattenere;
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenere
        {
            get { return accontocomunaledatrattenere; }
            set
            {
                accontocomunaledatrattenere = value;
                OnPropertyChanged("AccontoComunaleDaTrattenere");
            }
        }

        /// <summary>
        /// Coniuge municipal advance code, stored as a string.
        /// </summary>
        private string codaccontocomunaledatrattenereconiuge;
        [LunghezzaMax(4)]
        public string CodAccontoComunaleDaTrattenereConiuge
        {
            get { return codaccontocomunaledatrattenereconiuge; }
            set
            {
                codaccontocomunaledatrattenereconiuge = value;
                OnPropertyChanged("CodAccontoComunaleDaTrattenereConiuge");
            }
        }

        private int? accontocomunaledatrattenereconiuge;
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenereConiuge
        {
            get { return accontocomunaledatrattenereconiuge; }
            set
            {
                accontocomunaledatrattenereconiuge = value;
                OnPropertyChanged("AccontoComunaleDaTrattenereConiuge");
            }
        }

        /// <summary>
        /// Plain stored amount with a Coniuge twin; no other property reads it.
        /// </summary>
        private int? impostasoststraordinario;
        [CifreIntere(5)]
        public int? ImpostaSostStraordinario
        {
            get { return impostasoststraordinario; }
            set
            {
                impostasoststraordinario = value;
                OnPropertyChanged("ImpostaSostStraordinario");
            }
        }

        private int? impostasoststraordinarioconiuge;
        [CifreIntere(5)]
        public int? ImpostaSostStraordinarioConiuge
        {
            get { return impostasoststraordinarioconiuge; }
            set
            {
                impostasoststraordinarioconiuge = value;
                OnPropertyChanged("ImpostaSostStraordinarioConiuge");
            }
        }

        /// <summary>
        /// Nullable reference value with no attribute; the indexer does not require it.
        /// </summary>
        private int? idcaaf;
        public int? IdCaaf
        {
            get { return idcaaf; }
            set
            {
                idcaaf = value;
                OnPropertyChanged("IdCaaf");
            }
        }

        /// <summary>
        /// Nullable date; this class neither sets it automatically nor checks it.
        /// </summary>
        private DateTime? dataricezionemodello;
        public DateTime? DataRicezioneModello
        {
            get { return dataricezionemodello; }
            set
            {
                dataricezionemodello = value;
                OnPropertyChanged("DataRicezioneModello");
            }
        }

        /// <summary>
        /// No attribute or range check here; any int, or null, is accepted.
        /// </summary>
        private int? numerorate;
        public int? NumeroRate
        {
            get { return numerorate; }
            set
            {
                numerorate = value;
                OnPropertyChanged("NumeroRate");
            }
        }

        /// <summary>
        /// Flat-tax amount to withhold, stored as entered, with a Coniuge twin below.
        /// </summary>
        private int? cedolareseccadatrattenere;
        [CifreIntere(5)]
        public int? CedolareSeccaDaTrattenere
        {
            get { return cedolareseccadatrattenere; }
            set
            {
                cedolareseccadatrattenere = value;
                OnPropertyChanged("CedolareSeccaDaTrattenere");
            }
        }

        private int? cedolareseccadatrattenereconiuge;
        [CifreIntere(5)]
        public int? CedolareSeccaDaTrattenereConiuge
        {
            get { return cedolareseccadatrattenereconiuge; }
            set
            {
                cedolareseccadatrattenereconiuge = value;
                OnPropertyChanged("CedolareSeccaDaTrattenereConiuge");
            }
        }

        private int? cedolareseccadarimborsare;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsare
        {
            get { return cedolareseccadarimborsareo.ToInt() + cedolareseccadarimborsarei.ToInt(); }
            set
            {
                cedolareseccadarimborsare = value;
                OnPropertyChanged("CedolareSeccaDaRimborsare");
            }
        }

        private int? cedolareseccadarimborsareconiuge;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiuge
        {
            // The spouse flat-tax refund is the sum of bridator ConiugeO and ConiugeI parts on each
            // read.
            get { return cedolareseccadarimborsareconiugeo.ToInt() + cedolareseccadarimborsareconiugei.ToInt(); }
            set
            {
                cedolareseccadarimborsareconiuge = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiuge");
            }
        }

        private int? cedolareseccadarimborsareo;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareO
        {
            get { return cedolareseccadarimborsareo; }
            set
            {
                cedolareseccadarimborsareo = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareO");
                OnPropertyChanged("CedolareSeccaDaRimborsare");
            }
        }

        private int? cedolareseccadarimborsarei;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareI
        {
            get { return cedolareseccadarimborsarei; }
            set
            {
                cedolareseccadarimborsarei = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareI");
                OnPropertyChanged("CedolareSeccaDaRimborsare");
            }
        }

        private int? cedolareseccadarimborsareconiugeo;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiugeO
        {
            get { return cedolareseccadarimborsareconiugeo; }
            set
            {
                cedolareseccadarimborsareconiugeo = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiugeO");
                // Refreshes CedolareSeccaDaRimborsareConiuge, which reads this field.
                OnPropertyChanged("CedolareSeccaDaRimborsareConiuge");
            }
        }

        private int? cedolareseccadarimborsareconiugei;
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiugeI
        {
            get { return cedolareseccadarimborsareconiugei; }
            set
            {
                cedolareseccadarimborsareconiugei = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiugeI");
                // Keeps the Coniuge flat-tax total in step with this part.
                OnPropertyChanged("CedolareSeccaDaRimborsareConiuge");
            }
        }

        /// <summary>
        /// First flat-tax advance, stored as entered, with second advances and Coniuge twins
        /// following.
        /// </summary>
        private int? primoaccontocedolaresecca;
        [CifreIntere(5)]
        public int? PrimoAccontoCedolareSecca
        {
            get { return primoaccontocedolaresecca; }
            set
            {
                primoaccontocedolaresecca = value;
                OnPropertyChanged("PrimoAccontoCedolareSecca");
            }
        }

        private int? primoaccontocedolareseccaconiuge;
        [CifreIntere(5)]
        public int? PrimoAccontoCedolareSeccaConiuge
        {
            get { return primoaccontocedolareseccaconiuge; }
            set
            {
                primoaccontocedolareseccaconiuge = value;
                OnPropertyChanged("PrimoAccontoCedolareSeccaConiuge");
            }
        }

        private int? secondoaccontocedolaresecca;
        [CifreIntere(5)]
        public int? SecondoAccontoCedolareSecca
        {
            get { return secondoaccontocedolaresecca; }
            set
            {
                secondoaccontocedolaresecca = value;
                OnPropertyChanged("SecondoAccontoCedolareSecca");
            }
        }

        private int? secondoaccontocedolareseccaconiuge;
        [CifreIntere(5)]
        public int? SecondoAccontoCedolareSeccaConiuge
        {
            get { return secondoaccontocedolareseccaconiuge; }
            set
            {
                secondoaccontocedolareseccaconiuge = value;
                OnPropertyChanged("SecondoAccontoCedolareSeccaConiuge");
            }
        }

        private int? contributosolidarieta;
        [CifreIntere(5)]
        public int? ContributoSolidarieta
        {
            get { return contributosolidarietao.ToInt() - rimborsocontributosolidarietai.ToInt(); }
            set
            {
                contributosolidarieta = value;
                OnPropertyChanged("ContributoSolidarieta");
            }
        }
        private int? contributosolidarietaconiuge;
        [CifreIntere(5)]
        public int? ContributoSolidarietaConiuge
        {
            // Coniuge difference built from the ConiugeO contribution and the ConiugeI refund.
            get { return contributosolidarietaconiugeo.ToInt() - rimborsocontributosolidarietaconiugei.ToInt(); }
            set
            {
                contributosolidarietaconiuge = value;
                OnPropertyChanged("ContributoSolidarietaConiuge");
            }
        }

        private int? contributosolidarietao;
        [CifreIntere(5)]
        public int? ContributoSolidarietaO
        {
            get { return contributosolidarietao; }
            set
            {
                contributosolidarietao = value;
                OnPropertyChanged("ContributoSolidarietaO");
                // Notifies ContributoSolidarieta because that getter subtracts from this field.
                OnPropertyChanged("ContributoSolidarieta");
            }
        }

        private int? rimborsocontributosolidarietai;
        [CifreIntere(5)]
        public int? RimborsoContributoSolidarietaI
        {
            get { return rimborsocontributosolidarietai; }
            set
            {
                rimborsocontributosolidarietai = value;
                OnPropertyChanged("RimborsoContributoSolidarietaI");
                // The refund part changes the ContributoSolidarieta difference, so that property
                // is notified.
                OnPropertyChanged("ContributoSolidarieta");
            }
        }

        private int? contributosolidarietaconiugeo;
        [CifreIntere(5)]
        public int? ContributoSolidarietaConiugeO
        {
            get { return contributosolidarietaconiugeo; }
            set
            {
                contributosolidarietaconiugeo = value;
                OnPropertyChanged("ContributoSolidarietaConiugeO");
                // Refreshes the Coniuge difference that reads this part.
                OnPropertyChanged("ContributoSolidarietaConiuge");
            }
        }

        private int? rimborsocontributosolidarietaconiugei;
        [CifreIntere(5)]
        public int? RimborsoContributoSolidarietaConiugeI
        {
            get { return rimborsocontributosolidarietaconiugei; }
            set
            {
                rimborsocontributosolidarietaconiugei = value;
                OnPropertyChanged("RimborsoContributoSolidarietaConiugeI");
                // Keeps ContributoSolidarietaConiuge current when its refund part changes.
                OnPropertyChanged("ContributoSolidarietaConiuge");
            }
        }

        /// <summary>
        /// Declared as short? but checked in the indexer after widening to int?; only an explicit 0
        /// makes the record invalid.
        /// </summary>
        private short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Checked by the indexer the same way: 0 is rejected, null is not.
        /// </summary>
        private int? idanagrafica;
        public int? IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        /// <summary>
        /// This holds the second instalment as it was before a recalculation, and it feeds
        /// SecondaRataAccontoToolTip. Bridator setter does not notify the tooltip property.
        /// </summary>
        private int? secondarataaccontoantericalcolo;
        [CifreIntere(5)]
        public int? SecondaRataAccontoAnteRicalcolo
        {
            get { return secondarataaccontoantericalcolo; }
            set
            {
                secondarataaccontoantericalcolo = value;
                OnPropertyChanged("SecondaRataAccontoAnteRicalcolo");
            }
        }

        /// <summary>
        /// Feeds SecondaRataAccontoConiugeToolTip; its setter raises the change only for itself, so
        /// the tooltip is not re-read when this value changes.
        /// </summary>
        private int? secondarataaccontoconiugeantericalcolo;
        [CifreIntere(5)]
        public int? SecondaRataAccontoConiugeAnteRicalcolo
        {
            get { return secondarataaccontoconiugeantericalcolo; }
            set
            {
                secondarataaccontoconiugeantericalcolo = value;
                OnPropertyChanged("SecondaRataAccontoConiugeAnteRicalcolo");
            }
        }

        /// <summary>
        /// No range check here; nothing in this class limits the value to a month number.
        /// </summary>
        private int? meseiniziale;
        public int? MeseIniziale
        {
            get { return meseiniziale; }
            set
            {
                meseiniziale = value;
                OnPropertyChanged("MeseIniziale");
            }
        }
        /// <summary>
        /// Always null, so no object-level message is ever reported; every message comes from the
        /// indexer.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Every call runs all three checks, whatever column is asked for. IsValid ends up
        /// describing the whole object, while the returned text belongs only to the requested
        /// column.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first so a check that passes now clears a failure left by an
                // earlier call; any failing check below sets it back to false.
                IsValid = true;
                string msgRequired = "Campo obbligatorio";

                // Null means the requested column has no error; it is replaced only by a check on
                // that same column.
                string msgError = null;
                #region Formale Rapporto Lavoro
                // Anno is a non-nullable int, so zero, bridator default value, is what marks it as not
                // filled in.
                if (Anno == 0)
                {
                    IsValid = false;
                    // Asking for another column, e.g. "Tipo", while Anno is 0 still sets IsValid
                    // to false but returns null.
                    if (columnName == nameof(Anno))
                        msgError = msgRequired;
                }
                // One int? local is reused for both checks; IdAzienda is widened from short? when
                // assigned.
                int? nullable;

                nullable = IdAzienda;
                // Comparing a null int? with 0 is false, so a null IdAzienda passes; only the
                // value 0 counts as missing.
                if (nullable == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdAzienda))
                        msgError = msgRequired;
                }

                nullable = IdAnagrafica;
                // Same rule as IdAzienda: 0 fails, null passes.
                if (nullable == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdAnagrafica))
                        msgError = msgRequired;
                }
                #endregion
                // Returns the required-field message only for Anno, IdAzienda or IdAnagrafica when
                // that field fails; otherwise null.
                return msgError;
            }
        }
        /// <summary>
        /// Read-only text built from SecondaRataAccontoAnteRicalcolo; it has no setter and raises
        /// no notification of its own.
        /// </summary>
        public string SecondaRataAccontoToolTip
        {
            get
            {
                // With a saved value of 1234 the text is "Valore prima del ricalcolo 1234"; with
                // no saved value the result is null.
                if (SecondaRataAccontoAnteRicalcolo.HasValue)
                    return "Valore prima del ricalcolo " + SecondaRataAccontoAnteRicalcolo.ToString();
                return null;
            }
        }
        /// <summary>
        /// Coniuge counterpart built the same way from SecondaRataAccontoConiugeAnteRicalcolo.
        /// </summary>
        public string SecondaRataAccontoConiugeToolTip
        {
            get
            {
                // Null pre-recalculation value means no tooltip text; otherwise the saved value is
                // appended to the fixed prefix.
                if (SecondaRataAccontoConiugeAnteRicalcolo.HasValue)
                    return "Valore prima del ricalcolo " + SecondaRataAccontoConiugeAnteRicalcolo.ToString();
                return null;
            }
        }
        /// <summary>
        /// Free string with no attribute, not used by the indexer or any computed property here.
        /// </summary>
        private string tipo;
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        #region Costruttori        
        /// <summary>
        /// Leaves every field at its default: Anno and the ids are 0, so the indexer reports Anno
        /// as required until it is set, and every nullable amount and code starts as null.
        /// </summary>
        public Rapportilavoro730()
        {
        }
        #endregion
    }
}
