/*
 * Holds one record of hotel link settings as a bindable model. Each property keeps its value in a
 * private field and calls OnPropertyChanged, inherited from ZENRELORModel, on every set. The
 * IDataErrorInfo indexer re-checks the three required fields (Codice, Descrizione,
 * IdStrutturaRicettiva) on every lookup. It sets the shared IsValid flag for the whole object and
 * returns a message only for the column asked about. Two nullable collections attach document and
 * movement rows to this record, and those row types check their own IdRaccordoHotel link in the
 * same way.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace AcquisizioneFrontOffice.Model
{
    /// <summary>
    /// OnPropertyChanged and IsValid come from ZENRELORModel. Implementing IDataErrorInfo means
    /// data binding that honours that interface asks the indexer below for each bound property.
    /// </summary>
    public class Raccordihotel : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// The setters below store whatever value they are given. This class never checks the
        /// CifreIntere or LunghezzaMax limits, so a value set in code is stored unchanged.
        /// </summary>
        int id;
        int codice;
        /// <summary>
        /// Declared non-nullable but never initialised, so it is null on a new instance. The
        /// indexer treats null and empty alike as missing.
        /// </summary>
        string descrizione;
        int idstrutturaricettiva;
        /// <summary>
        /// The sw-prefixed flags are nullable bools with three states. Null is separate from false,
        /// so any reader must decide what an unset flag means.
        /// </summary>
        bool? swstessodb;
        int sezionalehotel;
        int? sezionalecorrispettivi;
        bool? swrfsingole;
        /// <summary>
        /// Both dates stay null until assigned; nothing in this class sets them.
        /// </summary>
        DateTime? dataultimopassaggiomagazzino;
        DateTime? dataultimopassaggiocontabilita;
        /// <summary>
        /// An id, a code and a display name for one entity are separate fields with separate
        /// setters, for example idcantiere, codicecantiere and cantiere. Nothing here keeps them
        /// consistent, so changing one leaves the others as they were.
        /// </summary>
        int? idappaltocommessa;
        int? idcantiere;
        int? idcentrocosto;
        string? codiceappaltocommessa;
        string? codicecantiere;
        string? codicecentrocosto;
        int? idsottocontosoggiorno;
        int? idsottocontotaxsoggiorno;
        int? iddocumentomagazzinoscarico;
        /// <summary>
        /// The sottoconto values are long? rather than int?, so they can hold numbers above
        /// int.MaxValue (2,147,483,647). Null still marks a value that was never set.
        /// </summary>
        long? sottocontosoggiorno;
        long? sottocontotassasoggiorno;
        string? documentomagazzinoscarico;
        string? codiceivasezionale;
        int? codiceattivitacontabilizzazione;
        int? tscausaleincasso;
        string? tsdescrizioneincasso;
        long? sottocontoacconto;
        string? tracciato;
        long? sottocontoclienti;
        int? sezionaleiva;
        long? sottocontotransitoriocorrispettivi;
        string? causalegirocondocorrispettivi;
        bool? swdividerequotesoggiorno;
        bool? swricaviospitipassanti;
        int? idsottocontocolazione;
        int? idsottocontopranzo;
        int? idsottocontocena;
        long? sottocontocolazione;
        long? sottocontopranzo;
        long? sottocontocena;
        int? idsottocontoomaggio;
        long? sottocontoomaggio;
        bool? swesportacontabilita;
        int? sezionalemagazzino;

        /// <summary>
        /// These display strings have no attribute and are not part of the indexer's checks.
        /// </summary>
        string? appaltocommessa;
        string? cantiere;
        string? centrocosto;

        /// <summary>
        /// Both lists start null, not empty, so code that enumerates them must handle null.
        /// </summary>
        ObservableCollection<Raccordihoteldocumenti>? listadocumenti;
        ObservableCollection<Raccordihotelmovimenti>? listamovimenti;
        /// <summary>
        /// Like every setter in this class, it has no equality check and raises OnPropertyChanged
        /// even when the new value equals the old one.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        /// <summary>
        /// Required field. The indexer flags 0, which is the default on a new instance, and accepts
        /// any other value, negatives included.
        /// </summary>
        [CifreIntere(2)]
        public int Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }
        /// <summary>
        /// Required field. Null or "" fails the check, but "   " passes because the check is
        /// String.IsNullOrEmpty.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }
        /// <summary>
        /// Required field; 0, the default, counts as missing.
        /// </summary>
        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set { idstrutturaricettiva = value; OnPropertyChanged(nameof(IdStrutturaRicettiva)); }
        }
        public bool? swStessoDB
        {
            get { return swstessodb; }
            set { swstessodb = value; OnPropertyChanged(nameof(swStessoDB)); }
        }
        /// <summary>
        /// Non-nullable, so an unset value reads as 0. The indexer does not flag 0 here, unlike
        /// Codice.
        /// </summary>
        [CifreIntere(2)]
        public int SezionaleHotel
        {
            get { return sezionalehotel; }
            set { sezionalehotel = value; OnPropertyChanged(nameof(SezionaleHotel)); }
        }
        /// <summary>
        /// Nullable, so unset is null rather than 0. This keeps it distinct from SezionaleHotel
        /// above.
        /// </summary>
        [CifreIntere(2)]
        public int? SezionaleCorrispettivi
        {
            get { return sezionalecorrispettivi; }
            set { sezionalecorrispettivi = value; OnPropertyChanged(nameof(SezionaleCorrispettivi)); }
        }
        public bool? swRFSingole
        {
            get { return swrfsingole; }
            set { swrfsingole = value; OnPropertyChanged(nameof(swRFSingole)); }
        }
        public DateTime? DataUltimoPassaggioMagazzino
        {
            get { return dataultimopassaggiomagazzino; }
            set { dataultimopassaggiomagazzino = value; OnPropertyChanged(nameof(DataUltimoPassaggioMagazzino)); }
        }
        public DateTime? DataUltimoPassaggioContabilita
        {
            get { return dataultimopassaggiocontabilita; }
            set { dataultimopassaggiocontabilita = value; OnPropertyChanged(nameof(DataUltimoPassaggioContabilita)); }
        }
        public int? IdAppaltoCommessa
        {
            get { return idappaltocommessa; }
            set { idappaltocommessa = value; OnPropertyChanged(nameof(IdAppaltoCommessa)); }
        }
        public int? IdCantiere
        {
            get { return idcantiere; }
            set { idcantiere = value; OnPropertyChanged(nameof(IdCantiere)); }
        }
        public int? IdCentroCosto
        {
            get { return idcentrocosto; }
            set { idcentrocosto = value; OnPropertyChanged(nameof(IdCentroCosto)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceAppaltoCommessa
        {
            get { return codiceappaltocommessa; }
            set { codiceappaltocommessa = value; OnPropertyChanged(nameof(CodiceAppaltoCommessa)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceCantiere
        {
            get { return codicecantiere; }
            set { codicecantiere = value; OnPropertyChanged(nameof(CodiceCantiere)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceCentroCosto
        {
            get { return codicecentrocosto; }
            set { codicecentrocosto = value; OnPropertyChanged(nameof(CodiceCentroCosto)); }
        }
        public int? IdSottocontoSoggiorno
        {
            get { return idsottocontosoggiorno; }
            set { idsottocontosoggiorno = value; OnPropertyChanged(nameof(IdSottocontoSoggiorno)); }
        }
        public int? IdSottocontoTaxSoggiorno
        {
            get { return idsottocontotaxsoggiorno; }
            set { idsottocontotaxsoggiorno = value; OnPropertyChanged(nameof(IdSottocontoTaxSoggiorno)); }
        }
        public int? IdDocumentoMagazzinoScarico
        {
            get { return iddocumentomagazzinoscarico; }
            set { iddocumentomagazzinoscarico = value; OnPropertyChanged(nameof(IdDocumentoMagazzinoScarico)); }
        }
        /// <summary>
        /// The nullable long lets null mark "not configured", which is separate from an account
        /// number of 0.
        /// </summary>
        [CifreIntere(10)]
        public long? SottocontoSoggiorno
        {
            get { return sottocontosoggiorno; }
            set { sottocontosoggiorno = value; OnPropertyChanged(nameof(SottocontoSoggiorno)); }
        }
        [CifreIntere(10)]
        public long? SottocontoTassaSoggiorno
        {
            get { return sottocontotassasoggiorno; }
            set { sottocontotassasoggiorno = value; OnPropertyChanged(nameof(SottocontoTassaSoggiorno)); }
        }
        [LunghezzaMax(10)]
        public string? DocumentoMagazzinoScarico
        {
            get { return documentomagazzinoscarico; }
            set { documentomagazzinoscarico = value; OnPropertyChanged(nameof(DocumentoMagazzinoScarico)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceIvaSezionale
        {
            get { return codiceivasezionale; }
            set { codiceivasezionale = value; OnPropertyChanged(nameof(CodiceIvaSezionale)); }
        }
        [CifreIntere(6)]
        public int? CodiceAttivitaContabilizzazione
        {
            get { return codiceattivitacontabilizzazione; }
            set { codiceattivitacontabilizzazione = value; OnPropertyChanged(nameof(CodiceAttivitaContabilizzazione)); }
        }
        [CifreIntere(3)]
        public int? TSCausaleIncasso
        {
            get { return tscausaleincasso; }
            set { tscausaleincasso = value; OnPropertyChanged(nameof(TSCausaleIncasso)); }
        }
        [LunghezzaMax(15)]
        public string? TSDescrizioneIncasso
        {
            get { return tsdescrizioneincasso; }
            set { tsdescrizioneincasso = value; OnPropertyChanged(nameof(TSDescrizioneIncasso)); }
        }
        [CifreIntere(10)]
        public long? SottocontoAcconto
        {
            get { return sottocontoacconto; }
            set { sottocontoacconto = value; OnPropertyChanged(nameof(SottocontoAcconto)); }
        }
        [LunghezzaMax(3)]
        public string? Tracciato
        {
            get { return tracciato; }
            set { tracciato = value; OnPropertyChanged(nameof(Tracciato)); }
        }
        [CifreIntere(10)]
        public long? SottocontoClienti
        {
            get { return sottocontoclienti; }
            set { sottocontoclienti = value; OnPropertyChanged(nameof(SottocontoClienti)); }
        }
        [CifreIntere(2)]
        public int? SezionaleIva
        {
            get { return sezionaleiva; }
            set { sezionaleiva = value; OnPropertyChanged(nameof(SezionaleIva)); }
        }
        [CifreIntere(10)]
        public long? SottocontoTransitorioCorrispettivi
        {
            get { return sottocontotransitoriocorrispettivi; }
            set { sottocontotransitoriocorrispettivi = value; OnPropertyChanged(nameof(SottocontoTransitorioCorrispettivi)); }
        }
        [LunghezzaMax(10)]
        public string? CausaleGirocondoCorrispettivi
        {
            get { return causalegirocondocorrispettivi; }
            set { causalegirocondocorrispettivi = value; OnPropertyChanged(nameof(CausaleGirocondoCorrispettivi)); }
        }
        public bool? swDividereQuoteSoggiorno
        {
            get { return swdividerequotesoggiorno; }
            set { swdividerequotesoggiorno = value; OnPropertyChanged(nameof(swDividereQuoteSoggiorno)); }
        }
        public bool? swRicaviOspitiPassanti
        {
            get { return swricaviospitipassanti; }
            set { swricaviospitipassanti = value; OnPropertyChanged(nameof(swRicaviOspitiPassanti)); }
        }
        public int? IdSottocontoColazione
        {
            get { return idsottocontocolazione; }
            set { idsottocontocolazione = value; OnPropertyChanged(nameof(IdSottocontoColazione)); }
        }
        public int? IdSottocontoPranzo
        {
            get { return idsottocontopranzo; }
            set { idsottocontopranzo = value; OnPropertyChanged(nameof(IdSottocontoPranzo)); }
        }
        public int? IdSottocontoCena
        {
            get { return idsottocontocena; }
            set { idsottocontocena = value; OnPropertyChanged(nameof(IdSottocontoCena)); }
        }
        [CifreIntere(10)]
        public long? SottocontoColazione
        {
            get { return sottocontocolazione; }
            set { sottocontocolazione = value; OnPropertyChanged(nameof(SottocontoColazione)); }
        }
        [CifreIntere(10)]
        public long? SottocontoPranzo
        {
            get { return sottocontopranzo; }
            set { sottocontopranzo = value; OnPropertyChanged(nameof(SottocontoPranzo)); }
        }
        [CifreIntere(10)]
        public long? SottocontoCena
        {
            get { return sottocontocena; }
            set { sottocontocena = value; OnPropertyChanged(nameof(SottocontoCena)); }
        }
        public int? IdSottocontoOmaggio
        {
            get { return idsottocontoomaggio; }
            set { idsottocontoomaggio = value; OnPropertyChanged(nameof(IdSottocontoOmaggio)); }
        }
        [CifreIntere(10)]
        public long? SottocontoOmaggio
        {
            get { return sottocontoomaggio; }
            set { sottocontoomaggio = value; OnPropertyChanged(nameof(SottocontoOmaggio)); }
        }
        public bool? swEsportaContabilita
        {
            get { return swesportacontabilita; }
            set { swesportacontabilita = value; OnPropertyChanged(nameof(swEsportaContabilita)); }
        }
        [CifreIntere(2)]
        public int? SezionaleMagazzino
        {
            get { return sezionalemagazzino; }
            set { sezionalemagazzino = value; OnPropertyChanged(nameof(SezionaleMagazzino)); }
        }
        /// <summary>
        /// Always returns null, so object-level errors never appear through IDataErrorInfo.Error.
        /// Only the indexer reports per-column messages.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each lookup runs all three checks, whatever columnName is. IsValid therefore describes
        /// the whole record, while the returned string concerns only the requested column. Example:
        /// Codice 0, Descrizione "Hotel", IdStrutturaRicettiva 3, asked for "Descrizione". The call
        /// returns null, yet IsValid ends false because of Codice.
        /// </summary>
        public string this[string columnName]
        {
            get {
                // The reset must come first, because the checks below only ever set false. Without
                // it, one past failure would keep IsValid false after the field was fixed.
                IsValid = true;
                const string errorMessage = "Campo obbligatorio";
                string? result = null;
                if (Codice == 0)
                {
                    IsValid = false;
                    // The column is matched against a literal string, so renaming the property
                    // also needs this text changed. An unknown column name just returns null.
                    if (columnName == "Codice") result = errorMessage;
                }
                // The checks are independent ifs, so several fields can fail in one lookup, and
                // each failure sets IsValid false.
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") result = errorMessage;
                }
                if (IdStrutturaRicettiva == 0)
                {
                    IsValid = false;
                    if (columnName == "IdStrutturaRicettiva") result = errorMessage;
                }
                // Null means the asked-for column has no error, even when IsValid is false because
                // of another field.
                return result;
            }
        }
        /// <summary>
        /// These three hold names next to the Id and Codice properties of the same entities, and
        /// are set independently of them.
        /// </summary>
        public string? AppaltoCommessa
        {
            get { return appaltocommessa; }
            set { appaltocommessa = value; OnPropertyChanged(nameof(AppaltoCommessa)); }
        }
        public string? Cantiere
        {
            get { return cantiere; }
            set { cantiere = value; OnPropertyChanged(nameof(Cantiere)); }
        }
        public string? CentroCosto
        {
            get { return centrocosto; }
            set { centrocosto = value; OnPropertyChanged(nameof(CentroCosto)); }
        }

        /// <summary>
        /// Assigning a new list raises a change for ListaDocumenti. Adding or removing items is
        /// reported only by the ObservableCollection's own CollectionChanged event, not by this
        /// property.
        /// </summary>
        public ObservableCollection<Raccordihoteldocumenti>? ListaDocumenti
        {
            get { return listadocumenti; }
            set { listadocumenti = value; OnPropertyChanged(nameof(ListaDocumenti)); }
        }
        /// <summary>
        /// Same as ListaDocumenti: only replacing the whole collection notifies through this
        /// property, and it may be null.
        /// </summary>
        public ObservableCollection<Raccordihotelmovimenti>? ListaMovimenti
        {
            get { return listamovimenti; }
            set { listamovimenti = value; OnPropertyChanged(nameof(ListaMovimenti)); }
        }
    }
}
