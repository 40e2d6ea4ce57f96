/*
 * Join row that links one livelli row to one elementiretributivi row, with a byte Progressivo from
 * 0 to 255.
 */
namespace Libreria.Model;

public partial class livellielementi
{
    public int Id { get; set; }

    public int IdLivello { get; set; }

    public int IdElemento { get; set; }

    public byte Progressivo { get; set; }

    public virtual livelli? livelli { get; set; }

    public virtual elementiretributivi? elementiretributivi { get; set; }
}
