/*
 * Sets up two one-to-many links for schedeps: each row points by foreign key at one
 * prenotazionicomponenti row and one strutturericettive row, and each parent lists its schedeps
 * rows back.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The entity type is written with its full namespace because, inside this namespace, the bare
    /// name schedeps resolves to this configuration class.
    /// </summary>
    public class schedeps : IEntityTypeConfiguration<Libreria.Model.schedeps>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.schedeps> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prenotazionicomponenti)
                    .WithMany(z => z.schedeps)
                    .HasForeignKey(z => z.IdPrenotazioniComponenti);

            modelBuilder.HasOne(z => z.strutturericettive)
                    .WithMany(z => z.schedeps)
                    .HasForeignKey(z => z.IdStrutturaRicettiva);
        }
    }
}
