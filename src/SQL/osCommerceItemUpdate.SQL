SELECT products_id FROM products WHERE products_model = '%productcode%';
UPDATE products SET products_quantity = %qtyoh% WHERE products_id = %productid%;
