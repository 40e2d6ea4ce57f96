/*
 * Record per aziendesedi holding Protocollo, Serie, TipoContrassegno, TaglioContrassegno and a
 * pair of ints, LottoPartenza and LottoFinale. contrassegnimovimenti rows reference it and gather
 * in a list that the constructor creates empty.
 */
namespace Libreria.Model;

public class contrassegni
{
    public int Id { get; set; }

    public int IdSede { get; set; }

    public string Protocollo { get; set; }

    public string Serie { get; set; }

    public int LottoPartenza { get; set; }

    public int LottoFinale { get; set; }

    public string TipoContrassegno { get; set; }

    public string TaglioContrassegno { get; set; }

    public virtual aziendesedi aziendesedi { get; set; }
    public virtual System.Collections.Generic.List<contrassegnimovimenti> contrassegnimovimenti { get; set; }

    public contrassegni() {
        this.contrassegnimovimenti = new System.Collections.Generic.List<contrassegnimovimenti>();
    }
}
