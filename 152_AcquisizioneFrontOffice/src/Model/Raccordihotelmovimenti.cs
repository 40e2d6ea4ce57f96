/*
 * Holds one movement row that points to its parent record through IdRaccordoHotel. It gathers ids,
 * codes and descriptions for articles, departments, resources, payment types, accounts, VAT and
 * cost references, in the same bindable pattern as the other models. Every setter stores its field
 * and calls OnPropertyChanged without comparing old and new values. The indexer treats only
 * IdRaccordoHotel and Tipo as required. Each lookup recomputes IsValid from both and returns a
 * message just for the column asked about.
 */
using Libreria;
using System;

namespace AcquisizioneFrontOffice.Model
{
    public class Raccordihotelmovimenti : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        int id;
        int idraccordohotel;
        /// <summary>
        /// Non-nullable but not initialised, so it is null on a new instance; the indexer checks it
        /// with IsNullOrEmpty.
        /// </summary>
        string tipo;
        int? idarticolo;
        int? idreparto;
        int? idrisorse;
        int? idtipoincasso;
        int? idgruppomerceologico;
        /// <summary>
        /// The same account appears three ways: idsottoconto (int?), codicesottoconto (long?) and
        /// sottoconto (long). Each has its own setter, and no code here syncs them.
        /// </summary>
        int? idsottoconto;
        int? idappaltocommessa;
        int? idcantiere;
        int? idcentrocosto;
        int? idumscarico;
        int? iddepositoscarico;
        long? codicesottoconto;
        string? codiceappaltocommessa;
        string? codicecantiere;
        string? codicecentrocosto;
        string? codiceumscarico;
        string? codicedepositoscarico;
        string? codiceiva;
        /// <summary>
        /// A nullable int, so null is distinct from a rate of 0.
        /// </summary>
        int? aliquotaiva;
        string? codiceivasplitpayment;
        int? piano;
        int? idarticoloacquisizione;
        string? articoloacquisizione;
        string? tiporicavo;
        string? pasto;

        /// <summary>
        /// These display fields are mostly nullable. codicearticolo, cantiere, centrocosto and
        /// codicerisorsa are declared non-nullable but never initialised, so they also start as
        /// null.
        /// </summary>
        string codicearticolo;
        string? descrizionearticolo;
        string? codiceum;
        /// <summary>
        /// A plain long that defaults to 0, so an unset value cannot be told apart from 0.
        /// CodiceSottoconto instead uses null for unset.
        /// </summary>
        long sottoconto;
        string? appaltocommessa;
        string cantiere;
        string centrocosto;
        string? descrizionereparto;
        string? codicedeposito;
        string codicerisorsa;
        string? descrizionerisorsa;
        string? descrizionegruppo;
        string? descrizionetipoincasso;
        string? descrizionecodiceiva;
        string? codicearticoloacquisizione;
        string? descrizionesottoconto;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }
        /// <summary>
        /// Required field. 0, the default, fails the check, so the parent's id has to be set before
        /// this row validates.
        /// </summary>
        public int IdRaccordoHotel
        {
            get { return idraccordohotel; }
            set { idraccordohotel = value; OnPropertyChanged(nameof(IdRaccordoHotel)); }
        }
        /// <summary>
        /// Required field. Null or "" fails the check; any other string passes the indexer,
        /// whatever its length.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
        }
        /// <summary>
        /// Most references are int? ids, so null means "none chosen". None of them is checked by
        /// the indexer.
        /// </summary>
        public int? IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged(nameof(IdArticolo)); }
        }
        public int? IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged(nameof(IdReparto)); }
        }
        public int? IdRisorse
        {
            get { return idrisorse; }
            set { idrisorse = value; OnPropertyChanged(nameof(IdRisorse)); }
        }
        public int? IdTipoIncasso
        {
            get { return idtipoincasso; }
            set { idtipoincasso = value; OnPropertyChanged(nameof(IdTipoIncasso)); }
        }
        public int? IdGruppoMerceologico
        {
            get { return idgruppomerceologico; }
            set { idgruppomerceologico = value; OnPropertyChanged(nameof(IdGruppoMerceologico)); }
        }
        public int? IdSottoconto
        {
            get { return idsottoconto; }
            set { idsottoconto = value; OnPropertyChanged(nameof(IdSottoconto)); }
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
        public int? IdUMScarico
        {
            get { return idumscarico; }
            set { idumscarico = value; OnPropertyChanged(nameof(IdUMScarico)); }
        }
        public int? IdDepositoScarico
        {
            get { return iddepositoscarico; }
            set { iddepositoscarico = value; OnPropertyChanged(nameof(IdDepositoScarico)); }
        }
        /// <summary>
        /// Nullable counterpart of Sottoconto further down. The two are separate fields, and
        /// setting one does not change the other.
        /// </summary>
        [CifreIntere(10)]
        public long? CodiceSottoconto
        {
            get { return codicesottoconto; }
            set { codicesottoconto = value; OnPropertyChanged(nameof(CodiceSottoconto)); }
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
        [LunghezzaMax(10)]
        public string? CodiceUMScarico
        {
            get { return codiceumscarico; }
            set { codiceumscarico = value; OnPropertyChanged(nameof(CodiceUMScarico)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceDepositoScarico
        {
            get { return codicedepositoscarico; }
            set { codicedepositoscarico = value; OnPropertyChanged(nameof(CodiceDepositoScarico)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged(nameof(CodiceIva)); }
        }
        [CifreIntere(3)]
        public int? AliquotaIva
        {
            get { return aliquotaiva; }
            set { aliquotaiva = value; OnPropertyChanged(nameof(AliquotaIva)); }
        }
        [LunghezzaMax(10)]
        public string? CodiceIvaSplitPayment
        {
            get { return codiceivasplitpayment; }
            set { codiceivasplitpayment = value; OnPropertyChanged(nameof(CodiceIvaSplitPayment)); }
        }
        /// <summary>
        /// Has no attribute and no check, so any int or null is accepted.
        /// </summary>
        public int? Piano
        {
            get { return piano; }
            set { piano = value; OnPropertyChanged(nameof(Piano)); }
        }
        /// <summary>
        /// The id and ArticoloAcquisizione here, and CodiceArticoloAcquisizione below, are set
        /// independently of each other.
        /// </summary>
        public int? IdArticoloAcquisizione
        {
            get { return idarticoloacquisizione; }
            set { idarticoloacquisizione = value; OnPropertyChanged(nameof(IdArticoloAcquisizione)); }
        }
        [LunghezzaMax(18)]
        public string? ArticoloAcquisizione
        {
            get { return articoloacquisizione; }
            set { articoloacquisizione = value; OnPropertyChanged(nameof(ArticoloAcquisizione)); }
        }
        [LunghezzaMax(1)]
        public string? TipoRicavo
        {
            get { return tiporicavo; }
            set { tiporicavo = value; OnPropertyChanged(nameof(TipoRicavo)); }
        }
        [LunghezzaMax(1)]
        public string? Pasto
        {
            get { return pasto; }
            set { pasto = value; OnPropertyChanged(nameof(Pasto)); }
        }
        /// <summary>
        /// Always null; only the indexer returns messages.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Both checks run on every call, whatever columnName is. Example: IdRaccordoHotel 0 and
        /// Tipo "R", asked for "Tipo". The call returns null, but IsValid ends false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, because the checks below only ever set false. Otherwise a fixed
                // field would still leave IsValid false.
                IsValid = true;
                const string errorMessage = "Campo obbligatorio";
                string? result = null;
                if (IdRaccordoHotel == 0)
                {
                    IsValid = false;
                    // The column is matched by a literal string, so renaming the property also
                    // means changing this text.
                    if (columnName == "IdRaccordoHotel") result = errorMessage;
                }
                if (String.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") result = errorMessage;
                }
                // The result is null whenever the asked-for column passes, even if the other check
                // failed.
                return result;
            }
        }
        /// <summary>
        /// Non-nullable type but starts null, and the indexer does not check it.
        /// </summary>
        public string CodiceArticolo
        {
            get { return codicearticolo; }
            set { codicearticolo = value; OnPropertyChanged(nameof(CodiceArticolo)); }
        }
        public string? DescrizioneArticolo
        {
            get { return descrizionearticolo; }
            set { descrizionearticolo = value; OnPropertyChanged(nameof(DescrizioneArticolo)); }
        }
        public string? CodiceUM
        {
            get { return codiceum; }
            set { codiceum = value; OnPropertyChanged(nameof(CodiceUM)); }
        }
        /// <summary>
        /// Reads 0 until assigned. No check is made, so 0 is accepted as a value.
        /// </summary>
        public long Sottoconto
        {
            get { return sottoconto; }
            set { sottoconto = value; OnPropertyChanged(nameof(Sottoconto)); }
        }
        public string? AppaltoCommessa
        {
            get { return appaltocommessa; }
            set { appaltocommessa = value; OnPropertyChanged(nameof(AppaltoCommessa)); }
        }
        /// <summary>
        /// Declared non-nullable, yet it reads null on a new instance, like CentroCosto below.
        /// </summary>
        public string Cantiere
        {
            get { return cantiere; }
            set { cantiere = value; OnPropertyChanged(nameof(Cantiere)); }
        }
        public string CentroCosto
        {
            get { return centrocosto; }
            set { centrocosto = value; OnPropertyChanged(nameof(CentroCosto)); }
        }
        public string? DescrizioneReparto
        {
            get { return descrizionereparto; }
            set { descrizionereparto = value; OnPropertyChanged(nameof(DescrizioneReparto)); }
        }
        public string? CodiceDeposito
        {
            get { return codicedeposito; }
            set { codicedeposito = value; OnPropertyChanged(nameof(CodiceDeposito)); }
        }
        /// <summary>
        /// Starts null despite its non-nullable type, and is set independently of IdRisorse.
        /// </summary>
        public string CodiceRisorsa
        {
            get { return codicerisorsa; }
            set { codicerisorsa = value; OnPropertyChanged(nameof(CodiceRisorsa)); }
        }
        public string? DescrizioneRisorsa
        {
            get { return descrizionerisorsa; }
            set { descrizionerisorsa = value; OnPropertyChanged(nameof(DescrizioneRisorsa)); }
        }
        public string? DescrizioneGruppo
        {
            get { return descrizionegruppo; }
            set { descrizionegruppo = value; OnPropertyChanged(nameof(DescrizioneGruppo)); }
        }
        public string? DescrizioneTipoIncasso
        {
            get { return descrizionetipoincasso; }
            set { descrizionetipoincasso = value; OnPropertyChanged(nameof(DescrizioneTipoIncasso)); }
        }
        public string? DescrizioneCodiceIVA
        {
            get { return descrizionecodiceiva; }
            set { descrizionecodiceiva = value; OnPropertyChanged(nameof(DescrizioneCodiceIVA)); }
        }
        public string? CodiceArticoloAcquisizione
        {
            get { return codicearticoloacquisizione; }
            set { codicearticoloacquisizione = value; OnPropertyChanged(nameof(CodiceArticoloAcquisizione)); }
        }
        /// <summary>
        /// A description with no check; it is stored apart from IdSottoconto, CodiceSottoconto and
        /// Sottoconto.
        /// </summary>
        public string? DescrizioneSottoconto
        {
            get { return descrizionesottoconto; }
            set { descrizionesottoconto = value; OnPropertyChanged(nameof(DescrizioneSottoconto)); }
        }
    }
}
