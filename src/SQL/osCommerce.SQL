SELECT o.orders_id, c.customers_firstname, c.customers_lastname, o.customers_street_address, o.customers_city, o.customers_postcode, o.customers_state, o.customers_telephone, o.customers_email_address, o.date_purchased, op.products_model, op.products_name, op.final_price, op.products_quantity
FROM orders o, orders_products op, customers c
WHERE o.orders_id = op.orders_id AND o.customers_id = c.customers_id AND o.%qbimportedflag% = 0;
SELECT ot.orders_total_id, ot.title, ot.text, ot.value, ot.class, ot.sort_order FROM orders_total ot WHERE ot.orders_id = %productid%;
