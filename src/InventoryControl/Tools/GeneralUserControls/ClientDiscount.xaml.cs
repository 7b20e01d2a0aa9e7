/*
 * Shows one client's discount as a row and passes edit and delete back to the owner through the
 * two callbacks. The name and discount text are filled once, in the constructor.
 */
using InventoryControl.Entities;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace InventoryControl.Tools.GeneralUserControls
{
    /// <summary>
    /// One row of a shop's discount list: the client's name, the discount, and icons to edit or
    /// delete it.
    /// </summary>
    public partial class ClientDiscount : UserControl
    {
        /// <summary>
        /// The discount this row shows. Its text was copied into the row on construction.
        /// </summary>
        public Discount Discount;
        private readonly Action onDelete, onEdit;

        public ClientDiscount(Discount discount, Action onDelete, Action onEdit)
        {
            InitializeComponent();
            Discount = discount;
            this.onDelete = onDelete;
            this.onEdit = onEdit;
            clientIDTB.Text = discount.ClientName;
            discountTB.Text = discount.ToString();
        }

        private void deleteIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Only a Yes answer runs the delete callback. Closing or answering No leaves
            // everything as it was.
            if (MessageBox.Show("Удалить скидку клиента '" + Discount.ClientName + "'?", "Подтверждение",
                    MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                onDelete();
        }

        private void editIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            onEdit();
        }
    }
}
