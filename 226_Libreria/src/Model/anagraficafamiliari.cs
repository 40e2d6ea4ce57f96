using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Directed link between two subjects: IdAnagrafica is the holder and IdAnagraficaFamiliare the
    /// relative, each with bridator own navigation.
    /// </summary>
    public class anagraficafamiliari
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int IdAnagraficaFamiliare { get; set; }
        public string Tipo { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual anagrafica anagrafica_IdAnagraficaFamiliare { get; set; }
        public virtual List<anagraficacarichi> anagraficacarichi { get; set; }

        public anagraficafamiliari()
        {
            this.anagraficacarichi = new List<anagraficacarichi>();
        }
    }
}
