-- Tables that the Uniform Washing List from Vendor page reads.

-- How many days the first list looks back, per head office.
CREATE TABLE IF NOT EXISTS laundry_settings (
    ho_code        varchar(20) PRIMARY KEY,
    query_backdays integer     NOT NULL
);

-- Uniforms issued to ('Issue') and returned from ('Return') washing vendors.
CREATE TABLE IF NOT EXISTS uniform_washing_vendor (
    doc_no          integer       NOT NULL,
    vendor_name     varchar(100)  NOT NULL,
    trans_type      varchar(10)   NOT NULL,
    trans_date      date          NOT NULL,
    no_of_items     integer       NOT NULL,
    quantity        numeric(12,2) NOT NULL,
    rate_to_be_paid numeric(12,2),
    rate_eligible   numeric(12,2),
    reference_date  date,
    entry_date      date,
    item_type       varchar(50)
);
