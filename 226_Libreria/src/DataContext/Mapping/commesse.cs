using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a work order, linking it to an internal customer, a product from articoli, a
    /// technician, and bridator assignments.
    /// </summary>
    public class commesse: IEntityTypeConfiguration<Libreria.Model.commesse>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.commesse> modelBuilder)
        {
            modelBuilder.HasOne(z => z.clientiinterno).WithMany(z => z.commesse).HasForeignKey(z => z.IdClienteInterno);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.commesse).HasForeignKey(z => z.IdProdotto);
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.commesse).HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.assegnazioni).WithOne(z => z.commesse).HasForeignKey(z => z.IdCommesse);
            // Precision 6,2 allows up to 9999.99; Importo at 7,2 allows up to 99999.99.
            modelBuilder.Property(x => x.TempiPrevisti).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Importo).HasPrecision(7, 2);
        }
    }
}
