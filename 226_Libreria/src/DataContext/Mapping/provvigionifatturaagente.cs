/*
 * Maps provvigionifatturaagente rows for EF Core: each belongs to one provvigioni row and one
 * partite row and holds one decimal amount.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{

    public class provvigionifatturaagente : IEntityTypeConfiguration<Libreria.Model.provvigionifatturaagente>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.provvigionifatturaagente> modelBuilder)
        {
            // This repeats the link set up in provvigioni, from the other end, and has to stay in
            // step with it.
            modelBuilder.HasOne(z => z.provvigioni).WithMany(z => z.provvigionifatturaagente).HasForeignKey(z => z.IdProvvigione);
            modelBuilder.HasOne(z => z.partite).WithMany(z => z.provvigionifatturaagente).HasForeignKey(z => z.IdPartita);
            // Precision 10 with scale 2 gives values up to 99,999,999.99, matching the provvigioni
            // amounts.
            modelBuilder.Property(x => x.ImportoFatturaAgente).HasPrecision(10, 2);
        }
    }
}
