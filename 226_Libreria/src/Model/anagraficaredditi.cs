/*
 * Holds one subject's figures for a given Anno, split into Dichiarante, Coniuge and Familiari
 * groups. Each group has four nullable int amounts followed by a ModuloFiscale string.
 */
using System;

namespace Libreria.Model
{
    public class anagraficaredditi
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// Within a group, the four amounts cover two pairs: Soggetto versus Esente, and main
        /// versus Altro. As ints they hold whole units only, and null means not entered rather than
        /// zero.
        /// </summary>
        public Nullable<int> RedditoDichiaranteSoggetto { get; set; }
        public Nullable<int> RedditoAltroDichiaranteSoggetto { get; set; }
        public Nullable<int> RedditoDichiaranteEsente { get; set; }
        public Nullable<int> RedditoAltroDichiaranteEsente { get; set; }
        /// <summary>
        /// Each group records which tax form bridator figures came from.
        /// </summary>
        public string ModuloFiscaleDichiarante { get; set; }
        /// <summary>
        /// The Coniuge group repeats the Dichiarante layout field for field, as does the Familiari
        /// group below.
        /// </summary>
        public Nullable<int> RedditoConiugeSoggetto { get; set; }
        public Nullable<int> RedditoAltroConiugeSoggetto { get; set; }
        public Nullable<int> RedditoConiugeEsente { get; set; }
        public Nullable<int> RedditoAltroConiugeEsente { get; set; }
        public string ModuloFiscaleConiuge { get; set; }
        public Nullable<int> RedditoFamiliariSoggetto { get; set; }
        public Nullable<int> RedditoAltroFamiliariSoggetto { get; set; }
        public Nullable<int> RedditoFamiliariEsente { get; set; }
        public Nullable<int> RedditoAltroFamiliariEsente { get; set; }
        public string ModuloFiscaleFamiliari { get; set; }
        public virtual anagrafica anagrafica { get; set; }
    }
}
