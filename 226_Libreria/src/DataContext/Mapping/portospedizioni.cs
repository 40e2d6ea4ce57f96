/*
 * Declares that clifor and movimentimagazzino rows each point at this table twice, once for
 * IdTipoPorto and once for IdTipoSpedizione, which gives four relationships. Only the principal
 * side is configured here, and the suffixed navigation names tie each collection to exactly one
 * key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class portospedizioni :
        IEntityTypeConfiguration<Libreria.Model.portospedizioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.portospedizioni> modelBuilder)
        {
            // IdTipoPorto and IdTipoSpedizione both point at this table; distinct navigation names
            // are required so each foreign key maps to bridator own relationship.
            modelBuilder
                .HasMany( z => z.clifor_IdTipoPorto)
                .WithOne( z => z.portospedizioni_IdTipoPorto)
                .HasForeignKey( z => z.IdTipoPorto);
                        
            modelBuilder
                .HasMany( z => z.clifor_IdTipoSpedizione)
                .WithOne( z => z.portospedizioni_IdTipoSpedizione)
                .HasForeignKey( z => z.IdTipoSpedizione);

            // movimentimagazzino repeats the clifor pattern with the same key names. This is
            // allowed because each key lives on a different dependent table.
            modelBuilder
                .HasMany( z => z.movimentimagazzino_IdTipoPorto)
                .WithOne( z => z.portospedizioni_IdTipoPorto)
                .HasForeignKey( z => z.IdTipoPorto);

            modelBuilder
                .HasMany( z => z.movimentimagazzino_IdTipoSpedizione)
                .WithOne( z => z.portospedizioni_IdTipoSpedizione)
                .HasForeignKey( z => z.IdTipoSpedizione);

        }
    }
}
