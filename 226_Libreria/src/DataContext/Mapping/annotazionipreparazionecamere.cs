/*
 * Configures annotazionipreparazionecamere as a dependent of two tables: annotazioni through
 * IdAnnotazioni and housekeepingtabelle through IdHousekeppingtabelle.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class annotazionipreparazionecamere : IEntityTypeConfiguration<Libreria.Model.annotazionipreparazionecamere>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.annotazionipreparazionecamere> modelBuilder)
        {
            // The annotazioni mapping declares this relationship from the other end with the same
            // key, IdAnnotazioni.
            modelBuilder
                .HasOne<Libreria.Model.annotazioni>(z => z.annotazioni)
                .WithMany(z => z.annotazionipreparazionecamere)
                .HasForeignKey(z => z.IdAnnotazioni);

            modelBuilder
                .HasOne<Libreria.Model.housekeepingtabelle>(z => z.housekeepingtabelle)
                .WithMany(z => z.annotazionipreparazionecamere)
                .HasForeignKey(z => z.IdHousekeppingtabelle);

        }
    }
}
