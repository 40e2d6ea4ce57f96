/*
 * Configures spesometro as a parent record that belongs to one aziende row through IdAzienda and
 * one studio row through IdStudio. It owns twelve detail collections, each a one-to-many link
 * whose key, IdSpesometro, lives on the child table.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a periodic VAT transaction report to bridator company and studio, and to each of bridator detail
    /// record tables.
    /// </summary>
    public class spesometro : IEntityTypeConfiguration<Model.spesometro>
    {
        public void Configure(EntityTypeBuilder<Model.spesometro> modelBuilder)
        {
            // IdAzienda and IdStudio are configured independently, and nothing here ties the
            // chosen studio to the chosen company.
            modelBuilder.HasOne(z => z.aziende)
                .WithMany(z => z.spesometro)
                .HasForeignKey(z => z.IdAzienda);

            modelBuilder.HasOne(z => z.studio)
                .WithMany(z => z.spesometro)
                .HasForeignKey(z => z.IdStudio);

            // Every detail collection below links back through IdSpesometro; each detail mapping
            // declares the same link from bridator own side, and both must stay consistent.
            modelBuilder.HasMany(z => z.spesometrofa)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrota)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrosa)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            // The spesometrobl mapping declares this same link from the child side with HasOne and
            // WithMany. EF Core merges both declarations into one relationship, so the navigations
            // and key must be changed in both places together or the model becomes inconsistent.
            modelBuilder.HasMany(z => z.spesometrobl)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrofe)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrofr)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrone)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometronr)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            // The spesometrodf mapping also declares this link from the child side, with the same
            // navigation names and key.
            modelBuilder.HasMany(z => z.spesometrodf)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrofn)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder.HasMany(z => z.spesometrose)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);

            // Column precision for detail amounts is set in each detail mapping rather than here.
            modelBuilder.HasMany(z => z.spesometrotu)
                .WithOne(z => z.spesometro)
                .HasForeignKey(z => z.IdSpesometro);
        }
    }

}
