-- The call schedule's tables. Departments and doctors are the hospital's masters, kept by other parts
-- of the hospital system.
CREATE TABLE IF NOT EXISTS NS_DEPARTMENT (
    DEPT_ID   varchar(20) PRIMARY KEY,
    HO_CODE   varchar(20) NOT NULL,
    DEPT_NAME varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS NS_DOCTOR (
    DO_CODE    varchar(20) PRIMARY KEY,
    HO_CODE    varchar(20) NOT NULL,
    DOC_NAME   varchar(100) NOT NULL,
    CONTACT_NO varchar(20)
);

CREATE TABLE IF NOT EXISTS NS_CALL_SHEDULE (
    SHEDULE_DATE date NOT NULL,
    DEPT_ID      varchar(20) NOT NULL REFERENCES NS_DEPARTMENT,
    DO_CODE      varchar(20) NOT NULL REFERENCES NS_DOCTOR,
    DOC_RANK     integer NOT NULL
);
