/*
 * Describes how a scontimagazzino row relates to the rest of the model. It has six parent links,
 * each a foreign key on this row with a matching collection on the parent. It also has one child
 * collection, scontimagazzinosconti. No column types are set here, so columns follow EF Core
 * defaults.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class scontimagazzino : IEntityTypeConfiguration<Libreria.Model.scontimagazzino>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.scontimagazzino> modelBuilder)
        {
            // Whether a row may lack a parent follows EF Core convention from the key property's
            // type: a nullable key makes the link optional, and a non-nullable one makes it
            // required.
            modelBuilder.HasOne(z => z.aziende)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdAzienda);

            modelBuilder.HasOne(z => z.listinovendita)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdListinoVendita);

            // IdFornitore does not carry the clifor type's name, so EF's naming conventions would
            // not pair it with this navigation. HasForeignKey names it explicitly.
            modelBuilder.HasOne(z => z.clifor)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdFornitore);

            modelBuilder.HasOne(z => z.produttori)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdProduttore);

            modelBuilder.HasOne(z => z.categoriasconto)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdCategoriaSconto);

            modelBuilder.HasOne(z => z.unitamisure)
                    .WithMany(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdUnitaMisura);

            // The same link is also configured from the scontimagazzinosconti side with the same
            // key. Both configurations must keep the same navigations and key.
            modelBuilder.HasMany(z => z.scontimagazzinosconti)
                    .WithOne(z => z.scontimagazzino)
                    .HasForeignKey(z => z.IdScontiMagazzino);
        }
    }
}
