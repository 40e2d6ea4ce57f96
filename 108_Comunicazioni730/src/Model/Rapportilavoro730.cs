/*
 * Holds one record of tax amounts and codes tied to an employment relationship, a year, a company
 * and a person. Each value lives in a private field and is exposed through a property whose setter
 * stores the value and then raises a change notification by its literal name. Validation is pulled
 * by the binding layer through IDataErrorInfo. The string indexer checks the four non-nullable
 * keys and returns a message only for the column asked about. As a side effect it sets the
 * inherited IsValid flag for the whole record. Most amount and code properties carry CifreIntere
 * or LunghezzaMax attributes, which nothing in this class reads.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace Comunicazioni730.Model
{
    /// <summary>
    /// Neither OnPropertyChanged nor IsValid is declared here, and the class is not partial, so
    /// both are inherited from ZENRELORModel. IDataErrorInfo is satisfied by Error and the string
    /// indexer at the end of the class.
    /// </summary>
    public class Rapportilavoro730: ZENRELORModel,IDataErrorInfo
    {
        /// <summary>
        /// Backing fields are read and written only through the matching properties below.
        /// Assigning a field directly skips OnPropertyChanged, so bound views would not refresh.
        /// </summary>
        int id;
        /// <summary>
        /// These keys are non-nullable, so a new instance starts with 0 in each. The indexer treats
        /// 0 as missing, so a fresh record fails validation until IdRapportoLavoro, Anno, IdAzienda
        /// and IdAnagrafica are all set.
        /// </summary>
        int idrapportolavoro;
        int anno;
        /// <summary>
        /// Nullable amounts, most of them paired with a field carrying the Coniuge suffix. Null
        /// means no value and is distinct from 0, and the indexer never checks any of them.
        /// </summary>
        int? irpefdatrattenere;
        int? irpefdatrattenereconiuge;
        int? irpefdarimborsare;
        int? irpefdarimborsareconiuge;
        /// <summary>
        /// The regional addizionale codes are int? fields, while the municipal codes below are
        /// strings. Each code field is followed by the amount it goes with.
        /// </summary>
        int? codaddizregionaledatrattenere;
        int? addizregionaledatrattenere;
        int? codaddizregionaledatrattenereconiuge;
        int? addizregionaledatrattenereconiuge;
        int? codaddizregionaledarimborsare;
        int? addizregionaledarimborsare;
        int? codaddizregionaledarimborsareconiuge;
        int? addizregionaledarimborsareconiuge;
        /// <summary>
        /// The municipal codes are strings, so they keep leading zeros or letters that an int would
        /// drop. Each is followed by its int? amount.
        /// </summary>
        string codaddizcomunaledatrattenere;
        int? addizcomunaledatrattenere;
        string codaddizcomunaledatrattenereconiuge;
        int? addizcomunaledatrattenereconiuge;
        string codaddizcomunaledarimborsare;
        int? addizcomunaledarimborsare;
        string codaddizcomunaledarimborsareconiuge;
        int? addizcomunaledarimborsareconiuge;
        /// <summary>
        /// First and second installment amounts for the taxpayer and the Coniuge. They are separate
        /// fields, with no link in this class to NumeroRate or MeseIniziale.
        /// </summary>
        int? primarataacconto;
        int? primarataaccontoconiuge;
        int? secondarataacconto;
        int? secondarataaccontoconiuge;
        int? accontotassazioneseparata;
        int? accontotassazioneseparataconiuge;
        /// <summary>
        /// The municipal acconto uses the same pattern as the addizionale comunale fields, a string
        /// code followed by its amount.
        /// </summary>
        string codaccontocomunaledatrattenere;
        int? accontocomunaledatrattenere;
        string codaccontocomunaledatrattenereconiuge;
        int? accontocomunaledatrattenereconiuge;
        int? impostasoststraordinario;
        int? impostasoststraordinarioconiuge;
        /// <summary>
        /// IdCaaf, DataRicezioneModello and NumeroRate have no attribute and no check here. Null, 0
        /// and negative values all pass.
        /// </summary>
        int? idcaaf;
        DateTime? dataricezionemodello;
        int? numerorate;
        /// <summary>
        /// The cedolare secca block mirrors the IRPEF one: amounts to withhold and to refund, then
        /// first and second acconto, each with a Coniuge counterpart.
        /// </summary>
        int? cedolareseccadatrattenere;
        int? cedolareseccadatrattenereconiuge;
        int? cedolareseccadarimborsare;
        int? cedolareseccadarimborsareconiuge;
        int? primoaccontocedolaresecca;
        int? primoaccontocedolareseccaconiuge;
        int? secondoaccontocedolaresecca;
        int? secondoaccontocedolareseccaconiuge;
        int? contributosolidarieta;
        int? contributosolidarietaconiuge;
        /// <summary>
        /// IdAzienda is a short, unlike the other keys. At 0 it still counts as missing for
        /// validation.
        /// </summary>
        short idazienda;
        int idanagrafica;
        /// <summary>
        /// The AnteRicalcolo pair sits beside SecondaRataAcconto and its Coniuge twin. Nothing in
        /// this class copies or compares them, so keeping them consistent is up to the callers.
        /// </summary>
        int? secondarataaccontoantericalcolo;
        int? secondarataaccontoconiugeantericalcolo;
        /// <summary>
        /// Any int or null is accepted, including values outside 1 to 12.
        /// </summary>
        int? meseiniziale;


        int? irpefdarimborsareo;
        int? irpefdarimborsarei;
        int? irpefdarimborsareconiugeo;
        int? irpefdarimborsareconiugei;
        int? addizregionaledarimborsareo;
        int? addizregionaledarimborsarei;
        int? addizregionaledarimborsareconiugeo;
        int? addizregionaledarimborsareconiugei;
        int? addizcomunaledarimborsareo;
        int? addizcomunaledarimborsarei;
        int? addizcomunaledarimborsareconiugeo;
        int? addizcomunaledarimborsareconiugei;
        int? accontotassazioneseparatao;
        int? rimborsotassazioneseparatai;
        int? accontotassazioneseparataconiugeo;
        int? rimborsotassazioneseparataconiugei;
        int? cedolareseccadarimborsareo;
        int? cedolareseccadarimborsarei;
        int? cedolareseccadarimborsareconiugeo;
        int? cedolareseccadarimborsareconiugei;
        int? contributosolidarietao;
        int? rimborsocontributosolidarietai;
        int? contributosolidarietaconiugeo;
        int? rimborsocontributosolidarietaconiugei;


        /// <summary>
        /// Every setter stores the value first and then calls OnPropertyChanged with the property
        /// name as a literal string. There is no equality check, so assigning the current value
        /// still raises the event. The literal must match the property name exactly or bound views
        /// will not refresh, so renaming a property means editing its string as well.
        /// </summary>
        public int Id
        { get => id; 
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// This is a required key. The indexer flags only 0 as missing, so negative values pass.
        /// </summary>
        public int IdRapportoLavoro
        { get => idrapportolavoro; 
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }
        /// <summary>
        /// Anno is required in the same way. Only 0 counts as missing, so any other integer passes
        /// the indexer.
        /// </summary>
        public int Anno
        { get => anno; 
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
        /// <summary>
        /// CifreIntere(5) is placed on most amount properties. This class never reads it, and the
        /// setter stores whatever int arrives, so a value with more than five digits is kept
        /// unchanged here.
        /// </summary>
        [CifreIntere(5)]
        public int? IrpefDaTrattenere
        { get => irpefdatrattenere; 
            set
            {
                irpefdatrattenere = value;
                OnPropertyChanged("IrpefDaTrattenere");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaTrattenereConiuge
        { get => irpefdatrattenereconiuge; 
            set
            {
                irpefdatrattenereconiuge = value;
                OnPropertyChanged("IrpefDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsare
        { get => irpefdarimborsare; 
            set
            {
                irpefdarimborsare = value;
                OnPropertyChanged("IrpefDaRimborsare");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiuge
        { get => irpefdarimborsareconiuge; 
            set
            {
                irpefdarimborsareconiuge = value;
                OnPropertyChanged("IrpefDaRimborsareConiuge");
            }
        }
        /// <summary>
        /// This regional code is an int? marked CifreIntere(2), not a string. A code with a leading
        /// zero is therefore held as its number: one entered as 07 is stored as 7.
        /// </summary>
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenere
        { get => codaddizregionaledatrattenere; 
            set
            {
                codaddizregionaledatrattenere = value;
                OnPropertyChanged("CodAddizRegionaleDaTrattenere");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenere
        { get => addizregionaledatrattenere; 
            set
            {
                addizregionaledatrattenere = value;
                OnPropertyChanged("AddizRegionaleDaTrattenere");
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenereConiuge
        { get => codaddizregionaledatrattenereconiuge; 
            set
            {
                codaddizregionaledatrattenereconiuge = value;
                OnPropertyChanged("CodAddizRegionaleDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenereConiuge
        { get => addizregionaledatrattenereconiuge; 
            set
            {
                addizregionaledatrattenereconiuge = value;
                OnPropertyChanged("AddizRegionaleDaTrattenereConiuge");
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsare
        { get => codaddizregionaledarimborsare; 
            set
            {
                codaddizregionaledarimborsare = value;
                OnPropertyChanged("CodAddizRegionaleDaRimborsare");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsare
        { get => addizregionaledarimborsare; 
            set
            {
                addizregionaledarimborsare = value;
                OnPropertyChanged("AddizRegionaleDaRimborsare");
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsareConiuge
        { get => codaddizregionaledarimborsareconiuge; 
            set
            {
                codaddizregionaledarimborsareconiuge = value;
                OnPropertyChanged("CodAddizRegionaleDaRimborsareConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiuge
        { get => addizregionaledarimborsareconiuge; 
            set
            {
                addizregionaledarimborsareconiuge = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiuge");
            }
        }
        /// <summary>
        /// This municipal code is a string marked LunghezzaMax(4), unlike the numeric regional
        /// codes. The setter and the indexer both accept null and the empty string.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaTrattenere
        { get => codaddizcomunaledatrattenere; 
            set
            {
                codaddizcomunaledatrattenere = value;
                OnPropertyChanged("CodAddizComunaleDaTrattenere");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenere
        { get => addizcomunaledatrattenere; 
            set
            {
                addizcomunaledatrattenere = value;
                OnPropertyChanged("AddizComunaleDaTrattenere");
            }
        }
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaTrattenereConiuge
        { get => codaddizcomunaledatrattenereconiuge; 
            set
            {
                codaddizcomunaledatrattenereconiuge = value;
                OnPropertyChanged("CodAddizComunaleDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenereConiuge
        { get => addizcomunaledatrattenereconiuge; 
            set
            {
                addizcomunaledatrattenereconiuge = value;
                OnPropertyChanged("AddizComunaleDaTrattenereConiuge");
            }
        }
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaRimborsare
        { get => codaddizcomunaledarimborsare; 
            set
            {
                codaddizcomunaledarimborsare = value;
                OnPropertyChanged("CodAddizComunaleDaRimborsare");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsare
        { get => addizcomunaledarimborsare; 
            set
            {
                addizcomunaledarimborsare = value;
                OnPropertyChanged("AddizComunaleDaRimborsare");
            }
        }
        [LunghezzaMax(4)]
        public string CodAddizComunaleDaRimborsareConiuge
        { get => codaddizcomunaledarimborsareconiuge; 
            set
            {
                codaddizcomunaledarimborsareconiuge = value;
                OnPropertyChanged("CodAddizComunaleDaRimborsareConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiuge
        { get => addizcomunaledarimborsareconiuge; 
            set
            {
                addizcomunaledarimborsareconiuge = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiuge");
            }
        }
        /// <summary>
        /// The first and second installment amounts are independent properties. Nothing here
        /// derives one from the other or from NumeroRate.
        /// </summary>
        [CifreIntere(5)]
        public int? PrimaRataAcconto
        { get => primarataacconto; 
            set
            {
                primarataacconto = value;
                OnPropertyChanged("PrimaRataAcconto");
            }
        }
        [CifreIntere(5)]
        public int? PrimaRataAccontoConiuge
        { get => primarataaccontoconiuge; 
            set
            {
                primarataaccontoconiuge = value;
                OnPropertyChanged("PrimaRataAccontoConiuge");
            }
        }
        [CifreIntere(5)]
        public int? SecondaRataAcconto
        { get => secondarataacconto; 
            set
            {
                secondarataacconto = value;
                OnPropertyChanged("SecondaRataAcconto");
            }
        }
        [CifreIntere(5)]
        public int? SecondaRataAccontoConiuge
        { get => secondarataaccontoconiuge; 
            set
            {
                secondarataaccontoconiuge = value;
                OnPropertyChanged("SecondaRataAccontoConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparata
        { get => accontotassazioneseparata; 
            set
            {
                accontotassazioneseparata = value;
                OnPropertyChanged("AccontoTassazioneSeparata");
            }
        }
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataConiuge
        { get => accontotassazioneseparataconiuge; 
            set
            {
                accontotassazioneseparataconiuge = value;
                OnPropertyChanged("AccontoTassazioneSeparataConiuge");
            }
        }
        /// <summary>
        /// The code and its amount are set separately, so a code with a null amount, or an amount
        /// with no code, is not rejected here.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodAccontoComunaleDaTrattenere
        { get => codaccontocomunaledatrattenere; 
            set
            {
                codaccontocomunaledatrattenere = value;
                OnPropertyChanged("CodAccontoComunaleDaTrattenere");
            }
        }
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenere
        { get => accontocomunaledatrattenere; 
            set
            {
                accontocomunaledatrattenere = value;
                OnPropertyChanged("AccontoComunaleDaTrattenere");
            }
        }
        [LunghezzaMax(4)]
        public string CodAccontoComunaleDaTrattenereConiuge
        { get => codaccontocomunaledatrattenereconiuge; 
            set
            {
                codaccontocomunaledatrattenereconiuge = value;
                OnPropertyChanged("CodAccontoComunaleDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenereConiuge
        { get => accontocomunaledatrattenereconiuge; 
            set
            {
                accontocomunaledatrattenereconiuge = value;
                OnPropertyChanged("AccontoComunaleDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? ImpostaSostStraordinario
        { get => impostasoststraordinario; 
            set
            {
                impostasoststraordinario = value;
                OnPropertyChanged("ImpostaSostStraordinario");
            }
        }
        [CifreIntere(5)]
        public int? ImpostaSostStraordinarioConiuge
        { get => impostasoststraordinarioconiuge; 
            set
            {
                impostasoststraordinarioconiuge = value;
                OnPropertyChanged("ImpostaSostStraordinarioConiuge");
            }
        }
        /// <summary>
        /// There is no attribute and no required check. Null is the normal empty state here, unlike
        /// the int keys, where 0 means missing.
        /// </summary>
        public int? IdCaaf
        { get => idcaaf; 
            set
            {
                idcaaf = value;
                OnPropertyChanged("IdCaaf");
            }
        }
        /// <summary>
        /// DataRicezioneModello is a nullable DateTime with no range check. Its Kind and time of
        /// day are stored exactly as given.
        /// </summary>
        public DateTime? DataRicezioneModello
        { get => dataricezionemodello; 
            set
            {
                dataricezionemodello = value;
                OnPropertyChanged("DataRicezioneModello");
            }
        }
        /// <summary>
        /// NumeroRate is a plain nullable int with no attribute, so 0, negatives and null all pass.
        /// </summary>
        public int? NumeroRate
        { get => numerorate; 
            set
            {
                numerorate = value;
                OnPropertyChanged("NumeroRate");
            }
        }
        /// <summary>
        /// The cedolare secca properties follow the same annotation and notification pattern as the
        /// IRPEF amounts. The amounts to withhold and to refund are independent, so both can be
        /// non-null at the same time.
        /// </summary>
        [CifreIntere(5)]
        public int? CedolareSeccaDaTrattenere
        { get => cedolareseccadatrattenere; 
            set
            {
                cedolareseccadatrattenere = value;
                OnPropertyChanged("CedolareSeccaDaTrattenere");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaTrattenereConiuge
        { get => cedolareseccadatrattenereconiuge; 
            set
            {
                cedolareseccadatrattenereconiuge = value;
                OnPropertyChanged("CedolareSeccaDaTrattenereConiuge");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsare
        { get => cedolareseccadarimborsare; 
            set
            {
                cedolareseccadarimborsare = value;
                OnPropertyChanged("CedolareSeccaDaRimborsare");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiuge
        { get => cedolareseccadarimborsareconiuge; 
            set
            {
                cedolareseccadarimborsareconiuge = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiuge");
            }
        }
        [CifreIntere(5)]
        public int? PrimoAccontoCedolareSecca
        { get => primoaccontocedolaresecca; 
            set
            {
                primoaccontocedolaresecca = value;
                OnPropertyChanged("PrimoAccontoCedolareSecca");
            }
        }
        [CifreIntere(5)]
        public int? PrimoAccontoCedolareSeccaConiuge
        { get => primoaccontocedolareseccaconiuge; 
            set
            {
                primoaccontocedolareseccaconiuge = value;
                OnPropertyChanged("PrimoAccontoCedolareSeccaConiuge");
            }
        }
        [CifreIntere(5)]
        public int? SecondoAccontoCedolareSecca
        { get => secondoaccontocedolaresecca; 
            set
            {
                secondoaccontocedolaresecca = value;
                OnPropertyChanged("SecondoAccontoCedolareSecca");
            }
        }
        [CifreIntere(5)]
        public int? SecondoAccontoCedolareSeccaConiuge
        { get => secondoaccontocedolareseccaconiuge; 
            set
            {
                secondoaccontocedolareseccaconiuge = value;
                OnPropertyChanged("SecondoAccontoCedolareSeccaConiuge");
            }
        }
        [CifreIntere(5)]
        public int? ContributoSolidarieta
        { get => contributosolidarieta; 
            set
            {
                contributosolidarieta = value;
                OnPropertyChanged("ContributoSolidarieta");
            }
        }
        [CifreIntere(5)]
        public int? ContributoSolidarietaConiuge
        { get => contributosolidarietaconiuge; 
            set
            {
                contributosolidarietaconiuge = value;
                OnPropertyChanged("ContributoSolidarietaConiuge");
            }
        }
        /// <summary>
        /// IdAzienda is a required key typed as short, so assigning an int needs an explicit cast.
        /// The indexer reports 0 as missing.
        /// </summary>
        public short IdAzienda
        { get => idazienda; 
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public int IdAnagrafica
        { get => idanagrafica; 
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        /// <summary>
        /// Setting SecondaRataAcconto does not change this value, and setting this one does not
        /// change SecondaRataAcconto.
        /// </summary>
        [CifreIntere(5)]
        public int? SecondaRataAccontoAnteRicalcolo
        { get => secondarataaccontoantericalcolo; 
            set
            {
                secondarataaccontoantericalcolo = value;
                OnPropertyChanged("SecondaRataAccontoAnteRicalcolo");
            }
        }
        [CifreIntere(5)]
        public int? SecondaRataAccontoConiugeAnteRicalcolo
        { get => secondarataaccontoconiugeantericalcolo; 
            set
            {
                secondarataaccontoconiugeantericalcolo = value;
                OnPropertyChanged("SecondaRataAccontoConiugeAnteRicalcolo");
            }
        }
        /// <summary>
        /// MeseIniziale takes any int or null, with no range check or notification beyond its own
        /// name.
        /// </summary>
        public int? MeseIniziale
        { get => meseiniziale; 
            set
            {
                meseiniziale = value;
                OnPropertyChanged("MeseIniziale");
            }
        }

        [CifreIntere(5)]
        public int? IrpefDaRimborsareO
        { get => irpefdarimborsareo; 
            set
            {
                irpefdarimborsareo = value;
                OnPropertyChanged("IrpefDaRimborsareO");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsareI
        { get => irpefdarimborsarei; 
            set
            {
                irpefdarimborsarei = value;
                OnPropertyChanged("IrpefDaRimborsareI");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiugeO
        { get => irpefdarimborsareconiugeo; 
            set
            {
                irpefdarimborsareconiugeo = value;
                OnPropertyChanged("IrpefDaRimborsareConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiugeI
        { get => irpefdarimborsareconiugei; 
            set
            {
                irpefdarimborsareconiugei = value;
                OnPropertyChanged("IrpefDaRimborsareConiugeI");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareO
        { get => addizregionaledarimborsareo; 
            set
            {
                addizregionaledarimborsareo = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareO");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareI
        { get => addizregionaledarimborsarei; 
            set
            {
                addizregionaledarimborsarei = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareI");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiugeO
        { get => addizregionaledarimborsareconiugeo; 
            set
            {
                addizregionaledarimborsareconiugeo = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiugeI
        { get => addizregionaledarimborsareconiugei; 
            set
            {
                addizregionaledarimborsareconiugei = value;
                OnPropertyChanged("AddizRegionaleDaRimborsareConiugeI");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareO
        { get => addizcomunaledarimborsareo; 
            set
            {
                addizcomunaledarimborsareo = value;
                OnPropertyChanged("AddizComunaleDaRimborsareO");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareI
        { get => addizcomunaledarimborsarei; 
            set
            {
                addizcomunaledarimborsarei = value;
                OnPropertyChanged("AddizComunaleDaRimborsareI");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiugeO
        { get => addizcomunaledarimborsareconiugeo; 
            set
            {
                addizcomunaledarimborsareconiugeo = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiugeI
        { get => addizcomunaledarimborsareconiugei; 
            set
            {
                addizcomunaledarimborsareconiugei = value;
                OnPropertyChanged("AddizComunaleDaRimborsareConiugeI");
            }
        }
        /// <summary>
        /// This property has no link in code to AccontoTassazioneSeparata. Setting either one
        /// leaves the other unchanged.
        /// </summary>
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataO
        { get => accontotassazioneseparatao; 
            set
            {
                accontotassazioneseparatao = value;
                OnPropertyChanged("AccontoTassazioneSeparataO");
            }
        }
        /// <summary>
        /// The name differs from bridator pair (Acconto…O versus Rimborso…I), and the notification
        /// string follows the property name exactly.
        /// </summary>
        [CifreIntere(5)]
        public int? RimborsoTassazioneSeparataI
        { get => rimborsotassazioneseparatai; 
            set
            {
                rimborsotassazioneseparatai = value;
                OnPropertyChanged("RimborsoTassazioneSeparataI");
            }
        }
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataConiugeO
        { get => accontotassazioneseparataconiugeo; 
            set
            {
                accontotassazioneseparataconiugeo = value;
                OnPropertyChanged("AccontoTassazioneSeparataConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? RimborsoTassazioneSeparataConiugeI
        { get => rimborsotassazioneseparataconiugei; 
            set
            {
                rimborsotassazioneseparataconiugei = value;
                OnPropertyChanged("RimborsoTassazioneSeparataConiugeI");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareO
        { get => cedolareseccadarimborsareo; 
            set
            {
                cedolareseccadarimborsareo = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareO");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareI
        { get => cedolareseccadarimborsarei; 
            set
            {
                cedolareseccadarimborsarei = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareI");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiugeO
        { get => cedolareseccadarimborsareconiugeo; 
            set
            {
                cedolareseccadarimborsareconiugeo = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? CedolareSeccaDaRimborsareConiugeI
        { get => cedolareseccadarimborsareconiugei; 
            set
            {
                cedolareseccadarimborsareconiugei = value;
                OnPropertyChanged("CedolareSeccaDaRimborsareConiugeI");
            }
        }
        /// <summary>
        /// ContributoSolidarietaO pairs with RimborsoContributoSolidarietaI, the same naming split
        /// used for tassazione separata. Each notification string must match its own property name.
        /// </summary>
        [CifreIntere(5)]
        public int? ContributoSolidarietaO
        { get => contributosolidarietao; 
            set
            {
                contributosolidarietao = value;
                OnPropertyChanged("ContributoSolidarietaO");
            }
        }
        [CifreIntere(5)]
        public int? RimborsoContributoSolidarietaI
        { get => rimborsocontributosolidarietai; 
            set
            {
                rimborsocontributosolidarietai = value;
                OnPropertyChanged("RimborsoContributoSolidarietaI");
            }
        }
        [CifreIntere(5)]
        public int? ContributoSolidarietaConiugeO
        { get => contributosolidarietaconiugeo; 
            set
            {
                contributosolidarietaconiugeo = value;
                OnPropertyChanged("ContributoSolidarietaConiugeO");
            }
        }
        [CifreIntere(5)]
        public int? RimborsoContributoSolidarietaConiugeI
        { get => rimborsocontributosolidarietaconiugei; 
            set
            {
                rimborsocontributosolidarietaconiugei = value;
                OnPropertyChanged("RimborsoContributoSolidarietaConiugeI");
            }
        }
        /// <summary>
        /// Always null, so binding sees no record-level error. Every message comes from the
        /// per-column indexer below, and a missing required key shows only on bridator own field.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// The binding layer calls this once per bound column name. Every call re-runs all four
        /// required-key checks, so IsValid always describes the whole record, while the returned
        /// message concerns only the column asked about.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true first, so a record that was invalid turns valid once
                // all keys are filled. Each failed check below can only set it back to false.
                // Reading this getter for any column, even one with no rule, refreshes the flag.
                IsValid = true;
                string errore = "Campo obbligatorio";
                // The result stays null, meaning no error, for every column other than the four
                // keys, including all amount and code properties.
                string ritorno = null;
                // The checks are separate ifs, not else-ifs, so all four run even after one fails,
                // and IsValid ends up false if any key is 0. Example: with IdRapportoLavoro 0 and
                // Anno 5, asking for Anno returns null but leaves IsValid false, while asking for
                // IdRapportoLavoro returns Campo obbligatorio.
                if (IdRapportoLavoro == 0)
                {
                    IsValid = false;
                    if (columnName == "IdRapportoLavoro")
                        ritorno = errore;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        ritorno = errore;
                }
                // The short IdAzienda is promoted to int for the comparison with 0. The same
                // missing rule applies.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        ritorno = errore;
                }
                if (IdAnagrafica == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAnagrafica")
                        ritorno = errore;
                }
                // The result is either null or the single message. Each check writes it only when
                // the column name matches, so for any one column at most one branch can set it.
                return ritorno;
            }
        }
    }
}
