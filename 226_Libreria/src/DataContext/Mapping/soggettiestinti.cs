using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a closed company to bridator owning company and to every return section that carries
    /// IdEstinto.
    /// </summary>
    public class soggettiestinti : IEntityTypeConfiguration<Model.soggettiestinti>
    {
        public void Configure(EntityTypeBuilder<Model.soggettiestinti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende)
                .WithMany(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdAzienda);

            // Each return section table (header, detail and the quadro tables) hangs off the
            // closed company through the same IdEstinto column.
            modelBuilder.HasMany(z => z.ldtestata770)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            modelBuilder.HasMany(z => z.ladettaglio770)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            modelBuilder.HasMany(z => z.quadross)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            modelBuilder.HasMany(z => z.quadrost)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            modelBuilder.HasMany(z => z.quadrosv)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            modelBuilder.HasMany(z => z.quadrosy)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

            // quadrost2 is a separate collection from quadrost, with bridator own table but the same
            // foreign key name.
            modelBuilder.HasMany(z => z.quadrost2)
                .WithOne(z => z.soggettiestinti)
                .HasForeignKey(z => z.IdEstinto);

        }
    }

}
