-- Sanitary Book Manager: the tables and columns the SQL of the program (003), the service (002)
-- and the updater (001) uses. Loaded by setup.sh; running it again keeps existing tables and rows.

CREATE DATABASE IF NOT EXISTS obvevan_healty_book;
USE obvevan_healty_book;

CREATE TABLE IF NOT EXISTS users (
    id INT AUTO_INCREMENT PRIMARY KEY,
    email VARCHAR(100) NULL UNIQUE,
    password VARCHAR(64) NULL,
    full_name VARCHAR(100) NULL,
    profile_picture LONGBLOB NULL,
    group_id INT NULL,
    device_id VARCHAR(255) NULL,
    block_remote_logout TINYINT(1) NOT NULL DEFAULT 0,
    license_key VARCHAR(64) NULL,
    expires_on DATETIME NULL,
    is_admin_helper TINYINT(1) NOT NULL DEFAULT 0,
    KEY (group_id)
);

-- Local mode (IsLocalDatabase) stores its rows under user_id 0.
SET SESSION sql_mode = CONCAT(@@sql_mode, ',NO_AUTO_VALUE_ON_ZERO');
INSERT IGNORE INTO users (id) VALUES (0);

CREATE TABLE IF NOT EXISTS licenses (
    license_key VARCHAR(64) PRIMARY KEY,
    max_users INT NOT NULL DEFAULT 1,
    used_users INT NOT NULL DEFAULT 0,
    expires_at DATETIME NULL,
    organization VARCHAR(100) NULL
);
-- The organization a licence is issued to (LicenseService), also on a database made before it.
ALTER TABLE licenses ADD COLUMN IF NOT EXISTS organization VARCHAR(100) NULL;

CREATE TABLE IF NOT EXISTS health_books (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL DEFAULT 0,
    first_name VARCHAR(100) NULL,
    last_name VARCHAR(100) NULL,
    jmbg VARCHAR(30) NULL,
    jmbg_custom_length TINYINT(1) NOT NULL DEFAULT 0,
    address VARCHAR(255) NULL,
    city VARCHAR(100) NULL,
    start_date DATE NULL,
    end_date DATE NULL,
    picture LONGBLOB NULL,
    user_email VARCHAR(255) NULL,
    phone_number VARCHAR(50) NULL,
    comment TEXT NULL,
    status VARCHAR(20) NULL,
    date_history TEXT NULL,
    total_failure INT NOT NULL DEFAULT 0,
    result LONGBLOB NULL,
    KEY (user_id)
);

CREATE TABLE IF NOT EXISTS health_book_history (
    id INT AUTO_INCREMENT PRIMARY KEY,
    health_book_id INT NOT NULL,
    fail_date DATETIME NOT NULL,
    comment TEXT NULL,
    KEY (health_book_id)
);

CREATE TABLE IF NOT EXISTS health_book_results (
    id INT AUTO_INCREMENT PRIMARY KEY,
    health_book_id INT NOT NULL,
    file LONGBLOB NULL,
    file_name VARCHAR(255) NULL,
    file_type VARCHAR(20) NULL,
    uploaded_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    KEY (health_book_id)
);

CREATE TABLE IF NOT EXISTS sanitary_examinations (
    id INT AUTO_INCREMENT PRIMARY KEY,
    health_book_id INT NOT NULL,
    examination_date DATE NOT NULL,
    protocol_number VARCHAR(100) NULL,
    institution_name VARCHAR(255) NULL,
    notes TEXT NULL,
    fitness_status VARCHAR(30) NULL,
    restriction_until DATE NULL,
    doctor_name VARCHAR(100) NULL,
    doctor_title VARCHAR(100) NULL,
    medical_notes TEXT NULL,
    KEY (health_book_id, examination_date, id)
);

CREATE TABLE IF NOT EXISTS sanitary_microbiology (
    id INT AUTO_INCREMENT PRIMARY KEY,
    examination_id INT NOT NULL UNIQUE,
    nose_protocol VARCHAR(100) NULL,
    nose_result VARCHAR(30) NULL,
    throat_protocol VARCHAR(100) NULL,
    throat_result VARCHAR(30) NULL,
    stool_culture_protocol VARCHAR(100) NULL,
    stool_culture_result VARCHAR(30) NULL,
    parasites_protocol VARCHAR(100) NULL,
    parasites_result VARCHAR(30) NULL
);

CREATE TABLE IF NOT EXISTS sanitary_clinical_findings (
    id INT AUTO_INCREMENT PRIMARY KEY,
    examination_id INT NOT NULL,
    disease_or_carrier VARCHAR(255) NULL,
    clinical_finding VARCHAR(50) NULL,
    notes TEXT NULL,
    KEY (examination_id)
);

CREATE TABLE IF NOT EXISTS notifications (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    level VARCHAR(20) NULL,
    message TEXT NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    KEY (user_id, created_at)
);

CREATE TABLE IF NOT EXISTS tasks (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    task_name VARCHAR(255) NULL,
    start_date DATETIME NOT NULL,
    end_date DATETIME NOT NULL,
    notify_before VARCHAR(100) NULL,
    notes TEXT NULL,
    status VARCHAR(30) NULL,
    email_sent TINYINT(1) NOT NULL DEFAULT 0,
    KEY (user_id)
);

CREATE TABLE IF NOT EXISTS company_settings (
    user_id INT PRIMARY KEY,
    company_name VARCHAR(100) NOT NULL DEFAULT '',
    company_logo LONGBLOB NULL
);

-- One row per document version (water analyses, permits, licences, HACCP plans and records).
CREATE TABLE IF NOT EXISTS water_analysis (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    doc_name VARCHAR(255) NULL,
    document_type VARCHAR(50) NULL,
    sample_date DATE NULL,
    valid_until DATE NULL,
    days_left INT NULL,
    status VARCHAR(30) NULL,
    priority VARCHAR(20) NULL,
    file_name VARCHAR(255) NULL,
    file_type VARCHAR(10) NULL,
    file_size INT NULL,
    file_blob LONGBLOB NULL,
    notes TEXT NULL,
    operator VARCHAR(100) NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    licence_number VARCHAR(100) NULL,
    issued_by VARCHAR(255) NULL,
    user_mail VARCHAR(255) NULL,
    doc_version INT NOT NULL DEFAULT 1,
    version_no INT NULL,
    record_state VARCHAR(20) NULL,
    is_archived TINYINT(1) NOT NULL DEFAULT 0,
    is_disabled TINYINT(1) NOT NULL DEFAULT 0,
    archived_at DATETIME NULL,
    notified_30d TINYINT(1) NOT NULL DEFAULT 0,
    KEY (user_id),
    KEY (document_type, doc_name, doc_version)
);

CREATE TABLE IF NOT EXISTS notification_log (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    record_id INT NOT NULL,
    notif_type VARCHAR(50) NOT NULL,
    notify_date DATE NOT NULL,
    UNIQUE KEY (user_id, record_id, notif_type, notify_date)
);

CREATE TABLE IF NOT EXISTS health_book_notification_log (
    id INT AUTO_INCREMENT PRIMARY KEY,
    health_book_id INT NOT NULL,
    user_id INT NOT NULL,
    notify_date DATE NOT NULL,
    days_left INT NULL,
    UNIQUE KEY (health_book_id, notify_date)
);

CREATE TABLE IF NOT EXISTS sbm_service_binding (
    machine_name VARCHAR(64) PRIMARY KEY,
    owner_user_id INT NOT NULL,
    registration_hash CHAR(64) NULL,
    registration_used TINYINT(1) NOT NULL DEFAULT 0,
    is_enabled TINYINT(1) NOT NULL DEFAULT 0,
    updated_at DATETIME NULL,
    api_token_hash CHAR(64) NULL
);
-- The token column of the service's web API (stubs/SbmApi), also on a database made before it.
ALTER TABLE sbm_service_binding ADD COLUMN IF NOT EXISTS api_token_hash CHAR(64) NULL;

CREATE TABLE IF NOT EXISTS health_book_admin_recipients (
    id INT AUTO_INCREMENT PRIMARY KEY,
    owner_user_id INT NOT NULL,
    group_id INT NOT NULL,
    full_name VARCHAR(100) NULL,
    email VARCHAR(100) NOT NULL,
    is_active TINYINT(1) NULL DEFAULT 1,
    created_at DATETIME NULL,
    deactivated_at DATETIME NULL,
    KEY (owner_user_id, email),
    KEY (group_id)
);

CREATE TABLE IF NOT EXISTS haccp_cleaning_plan (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    area_equipment VARCHAR(60) NOT NULL,
    cleaning_method VARCHAR(60) NOT NULL,
    cleaning_agent VARCHAR(60) NULL,
    frequency VARCHAR(30) NULL,
    responsible_person VARCHAR(60) NOT NULL,
    instructions TEXT NULL,
    status VARCHAR(20) NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    updated_at DATETIME NULL,
    KEY (user_id)
);

CREATE TABLE IF NOT EXISTS haccp_cleaning_records (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    cleaning_plan_id INT NULL,
    cleaning_date DATETIME NOT NULL,
    area_equipment VARCHAR(60) NULL,
    performed_by VARCHAR(60) NOT NULL,
    cleaning_agent_used VARCHAR(60) NULL,
    result VARCHAR(20) NULL,
    verified_by VARCHAR(60) NULL,
    status VARCHAR(40) NULL,
    notes TEXT NULL,
    KEY (user_id, cleaning_date)
);

CREATE TABLE IF NOT EXISTS haccp_maintenance_plan (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    equipment_device VARCHAR(60) NOT NULL,
    maintenance_type VARCHAR(30) NULL,
    frequency VARCHAR(30) NULL,
    responsible_person_service VARCHAR(60) NOT NULL,
    instructions TEXT NULL,
    status VARCHAR(20) NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    updated_at DATETIME NULL,
    KEY (user_id)
);

CREATE TABLE IF NOT EXISTS haccp_maintenance_records (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    maintenance_plan_id INT NULL,
    maintenance_date DATETIME NOT NULL,
    equipment_device VARCHAR(60) NULL,
    performed_by_service VARCHAR(60) NOT NULL,
    work_performed TEXT NOT NULL,
    result VARCHAR(20) NULL,
    next_maintenance_date DATE NULL,
    verified_by VARCHAR(60) NULL,
    status VARCHAR(30) NULL,
    notes TEXT NULL,
    KEY (user_id, maintenance_date)
);

CREATE TABLE IF NOT EXISTS haccp_allergen_products (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    product_material VARCHAR(60) NOT NULL,
    item_type VARCHAR(30) NULL,
    supplier_source VARCHAR(60) NULL,
    cross_contact_risk VARCHAR(20) NULL,
    control_measures TEXT NULL,
    notes TEXT NULL,
    status VARCHAR(20) NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    updated_at DATETIME NULL,
    KEY (user_id)
);

CREATE TABLE IF NOT EXISTS haccp_allergen_product_items (
    id INT AUTO_INCREMENT PRIMARY KEY,
    allergen_product_id INT NOT NULL,
    allergen_name VARCHAR(60) NOT NULL,
    KEY (allergen_product_id)
);

CREATE TABLE IF NOT EXISTS haccp_traceability (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    record_date DATETIME NOT NULL,
    traceability_type VARCHAR(20) NULL,
    product_material VARCHAR(60) NOT NULL,
    lot_batch_no VARCHAR(60) NOT NULL,
    supplier_source VARCHAR(60) NULL,
    customer_destination VARCHAR(60) NULL,
    quantity DECIMAL(12,3) NULL,
    unit VARCHAR(20) NULL,
    expiry_date DATE NULL,
    document_no VARCHAR(60) NULL,
    status VARCHAR(20) NULL,
    notes TEXT NULL,
    file_name VARCHAR(255) NULL,
    file_type VARCHAR(10) NULL,
    file_size INT NULL,
    file_blob LONGBLOB NULL,
    KEY (user_id, record_date)
);

-- CCP monitoring readings (UC_CCPLogs); haccp_corrective_actions.log_id points at them.
CREATE TABLE IF NOT EXISTS haccp_ccp_logs (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    log_datetime DATETIME NOT NULL,
    ccp_name VARCHAR(90) NOT NULL,
    limit_min DECIMAL(12,2) NULL,
    limit_max DECIMAL(12,2) NULL,
    measured_value DECIMAL(12,2) NOT NULL,
    unit VARCHAR(20) NULL,
    result VARCHAR(20) NULL,
    monitored_by VARCHAR(60) NOT NULL,
    notes TEXT NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    updated_at DATETIME NULL,
    KEY (user_id, log_datetime)
);

CREATE TABLE IF NOT EXISTS haccp_corrective_actions (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    log_id INT NOT NULL,
    ccp_name VARCHAR(90) NULL,
    action_datetime DATETIME NOT NULL,
    deviation TEXT NULL,
    action_taken TEXT NULL,
    responsible VARCHAR(90) NULL,
    status VARCHAR(20) NULL,
    verified_by VARCHAR(90) NULL,
    verified_at DATETIME NULL,
    created_at DATETIME NULL,
    updated_at DATETIME NULL,
    KEY (user_id, action_datetime)
);

CREATE TABLE IF NOT EXISTS haccp_internal_audits (
    id INT AUTO_INCREMENT PRIMARY KEY,
    user_id INT NOT NULL,
    audit_date DATETIME NOT NULL,
    audit_type VARCHAR(20) NULL,
    audit_area VARCHAR(60) NULL,
    auditor VARCHAR(60) NULL,
    overall_result VARCHAR(20) NULL,
    status VARCHAR(20) NULL,
    summary TEXT NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    KEY (user_id, audit_date)
);

-- The help desk's own database: frmConfirm writes the tickets there, the history and the rating (UC_FB)
-- read them there.
CREATE DATABASE IF NOT EXISTS dzigalor_healty_book;
USE dzigalor_healty_book;

CREATE TABLE IF NOT EXISTS feedback_tickets (
    ticket_id VARCHAR(30) PRIMARY KEY,
    user_id INT NOT NULL,
    source_type VARCHAR(20) NULL,
    organization_name VARCHAR(255) NULL,
    full_name VARCHAR(100) NULL,
    email VARCHAR(255) NULL,
    licence_type VARCHAR(50) NULL,
    priority VARCHAR(20) NULL,
    title VARCHAR(255) NULL,
    user_message TEXT NULL,
    support_reply TEXT NULL,
    screenshot_path VARCHAR(500) NULL,
    status VARCHAR(20) NULL,
    created_at DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
    updated_at DATETIME NULL,
    answered_at DATETIME NULL,
    support_rating INT NULL,
    support_rating_at DATETIME NULL,
    KEY (user_id, created_at)
);
