using Libreria;
using System.Collections.ObjectModel;


namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Accounting template header. It owns the account rows and VAT rows linked by the template id.
    /// </summary>
    public class Modellicontabili
    {
        public int Id { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        /// <summary>
        /// Al momento 0=Ordinario I=Iva differita R=Rateo/Risconto C=Corrispettivi. Se diventera' un enumeratore bindabile a combobox
        /// </summary>
        public string TipoModello { get; set; }

        /// <summary>
        /// Serve solo in scrittura (o almeno per il momento)
        /// </summary>
        public string RegistroIVA { get; set; }

        /// <summary>
        /// piano dei conti: A=assestamento C=contrattuale nessun valore=entrambi	
        /// </summary>
        public string AggiornamentoPco { get; set; }

        /// <summary>
        /// registri IVA: A=ammortizzabilità C=contrattabilità nessun valore=entrambi
        /// </summary>
        public string AggiornamentoIva { get; set; }

        /// <summary>
        /// There is no initializer, so ListaConti and ListaIva stay null until assigned. Callers
        /// must check for null before adding rows.
        /// </summary>
        public ObservableCollection<Modellicontabiliconti> ListaConti { get; set; }

        public ObservableCollection<Modellicontabiliiva> ListaIva { get; set; }
    }

    /// <summary>
    /// One account row of a template. Rigo gives the row number within the template.
    /// </summary>
    public class Modellicontabiliconti
    {
        //ID
        public int Id { get; set; }

        /// <summary>
        /// Foreign key to Modellicontabili.Id. It is spelled differently from the one in
        /// Modellicontabiliiva, so mapping must use each name as written.
        /// </summary>
        public int IdModellocontabili { get; set; }

        /// <summary>
        /// Nullable: a row may leave the chart of accounts entry unset.
        /// </summary>
        public int? IdPianoConti { get; set; }

        /// <summary>
        /// Campo non in chiave: contiene ad esempio "IVA" al rigo dell'iva
        /// </summary>
        public string TipoRigo { get; set; }

        /// <summary>
        /// numero di rigo
        /// </summary>
        public int Rigo { get; set; }

        /// <summary>
        /// Segno contabile: D o A
        /// </summary>
        public string Segno { get; set; }

        /// <summary>
        /// Di tipo char, mi serve eventualmente una combobox che rappresenti il tipo conto ( 0=patrimoniale 1=costo 2=ricavo	)
        /// </summary>
        public string TipoConto { get; set; }

        /// <summary>
        /// Nullable; no check is made here.
        /// </summary>
        public int? IdScheda { get; set; }

        /// <summary>
        /// sottoconti variabili se acceso
        /// </summary>
        public bool? swBloccoSegnoPaghe { get; set; }

    }

    /// <summary>
    /// Links a template to a VAT code by bridator text code rather than by a numeric id.
    /// </summary>
    public class Modellicontabiliiva
    {
        //ID
        public int Id { get; set; }

        /// <summary>
        /// Foreign key to Modellicontabili.Id.
        /// </summary>
        public int IdModellicontabili { get; set; }

        /// <summary>
        /// Matches Codiciiva.Codice, which is the only identifying field of that class.
        /// </summary>
        public string CodiceIva { get; set; }
    }




}
