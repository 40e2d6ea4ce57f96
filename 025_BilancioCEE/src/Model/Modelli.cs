/*
 * Holds the bindable data classes for a balance-sheet module: records for account amounts, note
 * entries and their value rows, a nested section tree for display, and a few plain carriers. Each
 * notifying property setter stores its backing field and then calls OnPropertyChanged with a
 * hand-written name, so that string must keep matching the property name. The IDataErrorInfo
 * indexers check every required field on each call and reset the inherited IsValid flag. They
 * return a message only for the column that was asked about. The section types nest five levels
 * deep through typed ObservableCollections, from ASezione down to RigoSezione.
 */
using Controlli;
using System;
using System.ComponentModel;
using System.Windows.Controls;
using Libreria;
using System.Windows;
using LibreriaContabilita;
using System.Collections.ObjectModel;
using System.Windows.Media;
using Microsoft.EntityFrameworkCore;

namespace BilancioCEE.Model
{
    /// <summary>
    /// Account line with an amount. The first four properties are checked by the indexer below;
    /// CodiceConto and Descrizioneconto are not.
    /// </summary>
    public class Ceebilancioconti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int idceebilanciovalori;
        public int IdCeeBilancioValori { get { return idceebilanciovalori; } set { idceebilanciovalori = value; OnPropertyChanged("IdCeeBilancioValori"); } }

        /// <summary>
        /// The name passed to OnPropertyChanged and the names compared in the indexer are literal
        /// strings. Renaming a property without updating them silently stops change notifications
        /// and error messages for that column.
        /// </summary>
        private string tipo;
        [LunghezzaMax(1)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }

        private int idsottoconto;
        public int IdSottoconto { get { return idsottoconto; } set { idsottoconto = value; OnPropertyChanged("IdSottoconto"); } }

        private decimal importo;
        [CifreIntere(8)] [CifreDecimali(2)]
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        /// <summary>
        /// Always null, so no object-level error text is ever reported; all feedback comes through
        /// the per-column indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Called once per bound column. Every call recomputes IsValid from all required fields,
        /// not just the requested one, so the flag reflects the whole record after any query.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Starts optimistic; any failing check below turns it false, and no check sets it
                // back to true.
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                // Each check runs whatever the column name, so IsValid is complete. The message is
                // set only when the failing field is the one requested. Example: Tipo is null and
                // the query is for "Importo" with Importo = 5; the result is null, yet IsValid
                // ends false.
                if (IdCeeBilancioValori == 0) { IsValid = false; if (columnName == "IdCeeBilancioValori") { result = messaggio; }; }
                if (string.IsNullOrEmpty(Tipo)) { IsValid = false; if (columnName == "Tipo") { result = messaggio; }; }
                if (IdSottoconto == 0) { IsValid = false; if (columnName == "IdSottoconto") { result = messaggio; }; }
                // Zero counts as missing, so a record whose Importo is exactly 0 can never be
                // valid.
                if (Importo == 0) { IsValid = false; if (columnName == "Importo") { result = messaggio; }; }
                return result;
            }
        }

        /// <summary>
        /// Neither property is validated or carries attributes.
        /// </summary>
        private int codiceconto;
        public int CodiceConto { get { return codiceconto; } set { codiceconto = value; OnPropertyChanged("CodiceConto"); } }
        private string descrizioneconto;
        public string Descrizioneconto { get { return descrizioneconto; } set { descrizioneconto = value; OnPropertyChanged("Descrizioneconto"); } }
    }

    /// <summary>
    /// Header record for a note entry. Its only required field is IdCeeBilancio; IdProspetto and
    /// the three long text fields may be left empty.
    /// </summary>
    public class Ceebilancioni : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int idceebilancio;
        public int IdCeeBilancio { get { return idceebilancio; } set { idceebilancio = value; OnPropertyChanged("IdCeeBilancio"); } }

        /// <summary>
        /// Nullable, so "not set" is null here rather than the 0 used by the required int keys.
        /// </summary>
        private int? idprospetto;
        public int? IdProspetto { get { return idprospetto; } set { idprospetto = value; OnPropertyChanged("IdProspetto"); } }

        private string introduzione;
        [LunghezzaMax(999)]
        public string Introduzione { get { return introduzione; } set { introduzione = value; OnPropertyChanged("Introduzione"); } }

        private string commento;
        [LunghezzaMax(999)]
        public string Commento { get { return commento; } set { commento = value; OnPropertyChanged("Commento"); } }

        private string conformita;
        [LunghezzaMax(999)]
        public string Conformita { get { return conformita; } set { conformita = value; OnPropertyChanged("Conformita"); } }
        public string Error => null;

        /// <summary>
        /// Same pattern as in Ceebilancioconti, with a single check. Querying any other column
        /// returns null and still refreshes IsValid from IdCeeBilancio.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                if (IdCeeBilancio == 0) { IsValid = false; if (columnName == "IdCeeBilancio") { result = messaggio; }; }
                return result;
            }
        }

        /// <summary>
        /// The setter raises a notification only when the whole collection is replaced. Adding or
        /// removing items raises the collection's own CollectionChanged event instead.
        /// </summary>
        private ObservableCollection<Ceebilancionivalori> listavalori;
        public ObservableCollection<Ceebilancionivalori> ListaValori { get { return listavalori; } set { listavalori = value; OnPropertyChanged("ListaValori"); } }
    
    }

    /// <summary>
    /// One value row under a Ceebilancioni, linked through IdCeeBilancioNI and placed by Ordine. It
    /// carries sixteen nullable ints, ten descriptions and one date, none of which are validated.
    /// </summary>
    public class Ceebilancionivalori : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int idceebilancioni;
        public int IdCeeBilancioNI { get { return idceebilancioni; } set { idceebilancioni = value; OnPropertyChanged("IdCeeBilancioNI"); } }

        /// <summary>
        /// Required: the indexer treats 0 as missing, so ordering values must start above zero.
        /// </summary>
        private int ordine;
        [CifreIntere(3)]
        public int Ordine { get { return ordine; } set { ordine = value; OnPropertyChanged("Ordine"); } }

        /// <summary>
        /// Nullable, so a blank cell (null) stays distinct from an entered 0.
        /// </summary>
        private int? valore01;
        [CifreIntere(8)]
        public int? Valore01 { get { return valore01; } set { valore01 = value; OnPropertyChanged("Valore01"); } }

        private int? valore02;
        [CifreIntere(8)]
        public int? Valore02 { get { return valore02; } set { valore02 = value; OnPropertyChanged("Valore02"); } }

        private int? valore03;
        [CifreIntere(8)]
        public int? Valore03 { get { return valore03; } set { valore03 = value; OnPropertyChanged("Valore03"); } }

        private int? valore04;
        [CifreIntere(8)]
        public int? Valore04 { get { return valore04; } set { valore04 = value; OnPropertyChanged("Valore04"); } }

        private int? valore05;
        [CifreIntere(8)]
        public int? Valore05 { get { return valore05; } set { valore05 = value; OnPropertyChanged("Valore05"); } }

        private int? valore06;
        [CifreIntere(8)]
        public int? Valore06 { get { return valore06; } set { valore06 = value; OnPropertyChanged("Valore06"); } }

        private int? valore07;
        [CifreIntere(8)]
        public int? Valore07 { get { return valore07; } set { valore07 = value; OnPropertyChanged("Valore07"); } }

        private int? valore08;
        [CifreIntere(8)]
        public int? Valore08 { get { return valore08; } set { valore08 = value; OnPropertyChanged("Valore08"); } }

        private int? valore09;
        [CifreIntere(8)]
        public int? Valore09 { get { return valore09; } set { valore09 = value; OnPropertyChanged("Valore09"); } }

        private int? valore10;
        [CifreIntere(8)]
        public int? Valore10 { get { return valore10; } set { valore10 = value; OnPropertyChanged("Valore10"); } }

        private string descrizione01;
        [LunghezzaMax(100)]
        public string Descrizione01 { get { return descrizione01; } set { descrizione01 = value; OnPropertyChanged("Descrizione01"); } }

        private string descrizione02;
        [LunghezzaMax(100)]
        public string Descrizione02 { get { return descrizione02; } set { descrizione02 = value; OnPropertyChanged("Descrizione02"); } }

        private string descrizione03;
        [LunghezzaMax(100)]
        public string Descrizione03 { get { return descrizione03; } set { descrizione03 = value; OnPropertyChanged("Descrizione03"); } }

        private string descrizione04;
        [LunghezzaMax(100)]
        public string Descrizione04 { get { return descrizione04; } set { descrizione04 = value; OnPropertyChanged("Descrizione04"); } }

        private string descrizione05;
        [LunghezzaMax(100)]
        public string Descrizione05 { get { return descrizione05; } set { descrizione05 = value; OnPropertyChanged("Descrizione05"); } }

        private string descrizione06;
        [LunghezzaMax(100)]
        public string Descrizione06 { get { return descrizione06; } set { descrizione06 = value; OnPropertyChanged("Descrizione06"); } }

        private string descrizione07;
        [LunghezzaMax(100)]
        public string Descrizione07 { get { return descrizione07; } set { descrizione07 = value; OnPropertyChanged("Descrizione07"); } }

        private string descrizione08;
        [LunghezzaMax(100)]
        public string Descrizione08 { get { return descrizione08; } set { descrizione08 = value; OnPropertyChanged("Descrizione08"); } }

        private string descrizione09;
        [LunghezzaMax(100)]
        public string Descrizione09 { get { return descrizione09; } set { descrizione09 = value; OnPropertyChanged("Descrizione09"); } }

        private string descrizione10;
        [LunghezzaMax(100)]
        public string Descrizione10 { get { return descrizione10; } set { descrizione10 = value; OnPropertyChanged("Descrizione10"); } }

        private int? valore11;
        [CifreIntere(8)]
        public int? Valore11 { get { return valore11; } set { valore11 = value; OnPropertyChanged("Valore11"); } }

        private int? valore12;
        [CifreIntere(8)]
        public int? Valore12 { get { return valore12; } set { valore12 = value; OnPropertyChanged("Valore12"); } }

        private int? valore13;
        [CifreIntere(8)]
        public int? Valore13 { get { return valore13; } set { valore13 = value; OnPropertyChanged("Valore13"); } }

        private int? valore14;
        [CifreIntere(8)]
        public int? Valore14 { get { return valore14; } set { valore14 = value; OnPropertyChanged("Valore14"); } }

        private int? valore15;
        [CifreIntere(8)]
        public int? Valore15 { get { return valore15; } set { valore15 = value; OnPropertyChanged("Valore15"); } }

        /// <summary>
        /// The only date column; it is not validated and carries no attribute.
        /// </summary>
        private DateTime? data01;
        public DateTime? Data01 { get { return data01; } set { data01 = value; OnPropertyChanged("Data01"); } }

        private int? valore16;
        [CifreIntere(8)]
        public int? Valore16 { get { return valore16; } set { valore16 = value; OnPropertyChanged("Valore16"); } }
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string result = null;
                // Both required checks run on every call, so IsValid is false whenever either key
                // is 0, whichever column was asked about.
                if (IdCeeBilancioNI == 0) { IsValid = false; if (columnName == "IdCeeBilancioNI") { result = messaggio; }; }
                if (Ordine == 0) { IsValid = false; if (columnName == "Ordine") { result = messaggio; }; }
                return result;
            }
        }

        /// <summary>
        /// Not part of validation; the indexer never looks at it.
        /// </summary>
        private bool isenabled;
        public bool IsEnabled { get { return isenabled; } set { isenabled = value; OnPropertyChanged("IsEnabled"); } }
    }

    /// <summary>
    /// Common base of the section tree. It mixes data (identifiers, order, description, current and
    /// previous amounts) with WPF display state such as Visibility, FontWeight and Brush. Unlike
    /// the records above, it does no validation.
    /// </summary>
    public class BilancioSezione : ZENRELORModel
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int? idparent;
        public int? IdParent { get { return idparent; } set { idparent = value; OnPropertyChanged("IdParent"); } }

        private int? ordine;
        public int? Ordine { get { return ordine; } set { ordine = value; OnPropertyChanged("Ordine"); } }

        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// Nullable bool, so it has three states: true, false and unset (null).
        /// </summary>
        private bool? swcalcolato;
        public bool? swCalcolato { get { return swcalcolato; } set { swcalcolato = value; OnPropertyChanged("swCalcolato"); } }

        private int? importo;
        public int? Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }

        private int? importoprecedente;
        public int? ImportoPrecedente { get { return importoprecedente; } set { importoprecedente = value; OnPropertyChanged("ImportoPrecedente"); } }

        /// <summary>
        /// Unassigned Visibility fields take the enum default, Visibility.Visible, so every section
        /// starts visible until one is set.
        /// </summary>
        private Visibility swvalorecalcolato;
        public Visibility swValoreCalcolato { get { return swvalorecalcolato; } set { swvalorecalcolato = value; OnPropertyChanged("swValoreCalcolato"); } }

        private Visibility swvisibile;
        public Visibility swVisibile { get { return swvisibile; } set { swvisibile = value; OnPropertyChanged("swVisibile"); } }

        private Visibility swvisibilenote;
        public Visibility swVisibileNote { get { return swvisibilenote; } set { swvisibilenote = value; OnPropertyChanged("swVisibileNote"); } }

        private bool swenabled;
        public bool swEnabled { get { return swenabled; } set { swenabled = value; OnPropertyChanged("swEnabled"); } }

        private FontWeight fontweight;
        public FontWeight FontWeight { get { return fontweight; } set { fontweight = value; OnPropertyChanged("FontWeight"); } }

        private string tag;
        public string Tag { get { return tag; } set { tag = value; OnPropertyChanged("Tag"); } }

        private Visibility swvaloremodificato;
        public Visibility swValoreModificato { get { return swvaloremodificato; } set { swvaloremodificato = value; OnPropertyChanged("swValoreModificato"); } }

        /// <summary>
        /// Reference type with no initializer, so it is null until assigned.
        /// </summary>
        private Brush colorenota;
        public Brush ColoreNota { get { return colorenota; } set { colorenota = value; OnPropertyChanged("ColoreNota"); } }

    }

    /// <summary>
    /// Leaf level of the tree. It adds no members and only gives the bottom tier its own type for
    /// the ListaRigo collection.
    /// </summary>
    public class RigoSezione : BilancioSezione
    { 
    }

    /// <summary>
    /// Each level holds a typed collection of the next level down: ASezione has ISezione, which has
    /// NumSezione, which has LetSezione, which has RigoSezione. All levels inherit the full
    /// BilancioSezione field set.
    /// </summary>
    public class LetSezione : BilancioSezione
    {
        private ObservableCollection<RigoSezione> listarigo;
        public ObservableCollection<RigoSezione> ListaRigo { get { return listarigo; } set { listarigo = value; OnPropertyChanged("ListaRigo"); } }
    }

    public class NumSezione : BilancioSezione
    {
        private ObservableCollection<LetSezione> listalet;
        public ObservableCollection<LetSezione> ListaLet { get { return listalet; } set { listalet = value; OnPropertyChanged("ListaLet"); } }
    }

    public class ISezione : BilancioSezione
    {
        private ObservableCollection<NumSezione> listanum;
        public ObservableCollection<NumSezione> ListaNum { get { return listanum; } set { listanum = value; OnPropertyChanged("ListaNum"); } }
    }

    /// <summary>
    /// Root of the tree. Its collection property, like those below it, is null until assigned, so
    /// code walking the tree must allow for null lists.
    /// </summary>
    public class ASezione : BilancioSezione
    {
        private ObservableCollection<ISezione> listai;
        public ObservableCollection<ISezione> ListaI { get { return listai; } set { listai = value; OnPropertyChanged("ListaI"); } }
    }

    /// <summary>
    /// Uses auto-properties with no OnPropertyChanged calls, so changes made after binding do not
    /// notify the UI. Importo is decimal here, while the value rows store nullable ints.
    /// </summary>
    public class ValoriNi : ZENRELORModel
    {
        public int? IdProspetto { get; set; }
        public int? Riga { get; set; }
        public int? Colonna { get; set; }
        public decimal Importo { get; set; }
    }

    /// <summary>
    /// Plain auto-properties with no change notification or validation. CodiceConto is
    /// non-nullable, so it reads 0 when unset.
    /// </summary>
    public class StampaCalcolo : ZENRELORModel
    {
        public string Tassonomia { get; set; }
        public string DescrizioneTassonomia { get; set; }
        public string TipoConto { get; set; }
        public int CodiceConto { get; set; }
        public string DescrizioneConto { get; set; }
        public decimal Importo { get; set; }
    }

    /// <summary>
    /// Not derived from the model base, so it has no notification or IsValid state. Every property
    /// is a string, including showWarnings.
    /// </summary>
    public class ValidazioneXBRL
    {
        public string serviceRequired { get; set; }
        public string xbrlInstanceCompletePath { get; set; }
        public string teberesponse { get; set; }
        public string showWarnings { get; set; }
        public string token { get; set; }
    }
}
