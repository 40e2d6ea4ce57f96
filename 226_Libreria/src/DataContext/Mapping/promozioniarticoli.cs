/*
 * Declares five many-to-one links from a promozioniarticoli row, each naming its foreign key
 * column, then sets the precision and scale of seven decimal columns; Configure runs once while
 * the model is built.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a promotion line to bridator promotion, price list, customer, article and product group, and
    /// fixes the precision of prices, discounts and quantities.
    /// </summary>
    public class promozioniarticoli : IEntityTypeConfiguration<Libreria.Model.promozioniarticoli>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.promozioniarticoli> modelBuilder)
        {

            // promozioni declares this link from bridator side as well, so both must keep IdPromozioni.
            modelBuilder.HasOne<Libreria.Model.promozioni>(z => z.promozioni).
            WithMany(z => z.promozioniarticoli).
            HasForeignKey(z => z.IdPromozioni);

            modelBuilder.HasOne<Libreria.Model.listinovendita>(z => z.listinovendita).
            WithMany(z => z.promozioniarticoli).
            HasForeignKey(z => z.IdListinoVendita);

            // The customer key is IdCliente while the navigation targets clifor, so the key column
            // must be named here.
            modelBuilder.HasOne<Libreria.Model.clifor>(z => z.clifor).
            WithMany(z => z.promozioniarticoli).
            HasForeignKey(z => z.IdCliente);

            modelBuilder.HasOne<Libreria.Model.articoli>(z => z.articoli).
            WithMany(z => z.promozioniarticoli).
            HasForeignKey(z => z.IdArticolo);

            modelBuilder.HasOne<Libreria.Model.gruppimerce>(z => z.gruppimerce).
            WithMany(z => z.promozioniarticoli).
            HasForeignKey(z => z.IdGruppoMerceologico);

            // Precision 13 with scale 6 keeps six decimal places for the sale price, so the
            // largest value is 9,999,999.999999.
            modelBuilder.Property(x => x.PrezzoVendita).HasPrecision(13, 6);
            // Precision 5 with scale 2 allows discount values up to 999.99 in absolute size.
            modelBuilder.Property(x => x.Sconto01).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Sconto02).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Sconto03).HasPrecision(5, 2);
            // Both promotion quantities share the (5, 2) range, so a quantity above 999.99 does
            // not fit the column.
            modelBuilder.Property(x => x.QuantitaPromozione).HasPrecision(5, 2);
            modelBuilder.Property(x => x.QuantitaSconto).HasPrecision(5, 2);
            // The amount discount gets one more integer digit, up to 9,999.99.
            modelBuilder.Property(x => x.ScontoImporto).HasPrecision(6, 2);

          


        }
    }

}
