-- TABELAS.MDB: reference tables (dbg_Tabelas), opened read-only by mdg_AbrirBDTabelas from the
-- program's folder. Import sources for frm_ImportaTabelas (CID, AMB, TUSS, CBHPM, Remedios) and the
-- lookups read by the forms (CEP, TipoLogradouro, TipoAcomodacao).
-- The rows below are a small sample typed for this file, not the full published tables.

-- CID-10 diagnoses (imported into Diagnosticos; CIDDIA gets a trailing "*" there).
CREATE TABLE CID (
    NUMDIA INTEGER,
    CIDDIA TEXT(7),
    NOMDIA TEXT(120)
);
INSERT INTO CID (NUMDIA, CIDDIA, NOMDIA) VALUES
    (1, 'A09', 'Diarréia e gastroenterite de origem infecciosa presumível'),
    (2, 'E11', 'Diabetes mellitus não-insulino-dependente'),
    (3, 'I10', 'Hipertensão essencial (primária)'),
    (4, 'J00', 'Nasofaringite aguda [resfriado comum]'),
    (5, 'J11', 'Influenza [gripe] devida a vírus não identificado'),
    (6, 'K29', 'Gastrite e duodenite'),
    (7, 'M545', 'Dor lombar baixa'),
    (8, 'N390', 'Infecção do trato urinário de localização não especificada'),
    (9, 'R51', 'Cefaléia'),
    (10, 'Z000', 'Exame médico geral');

-- Procedure tables (imported into Exames, TratClinicos and TratCirurgicos). The three share one
-- layout: NUMAMB record number, CODAMB code with its check digit, NOMAMB name, QCHAMB quantity of
-- CH, PORAMB anaesthetic size, AUXAMB number of assistants.
CREATE TABLE AMB (
    NUMAMB INTEGER,
    CODAMB TEXT(12),
    NOMAMB TEXT(120),
    QCHAMB DOUBLE,
    PORAMB SMALLINT,
    AUXAMB SMALLINT
);
INSERT INTO AMB (NUMAMB, CODAMB, NOMAMB, QCHAMB, PORAMB, AUXAMB) VALUES
    (1, '00010014', 'Consulta em consultório', 100, 0, 0),
    (2, '20010010', 'Eletrocardiograma convencional', 40, 0, 0),
    (3, '28010140', 'Hemograma completo', 30, 0, 0),
    (4, '28010590', 'Glicose', 15, 0, 0),
    (5, '31010052', 'Exérese de lesão de pele', 150, 1, 0),
    (6, '45060017', 'Herniorrafia inguinal unilateral', 500, 3, 1);

CREATE TABLE TUSS (
    NUMAMB INTEGER,
    CODAMB TEXT(12),
    NOMAMB TEXT(120),
    QCHAMB DOUBLE,
    PORAMB SMALLINT,
    AUXAMB SMALLINT
);
INSERT INTO TUSS (NUMAMB, CODAMB, NOMAMB, QCHAMB, PORAMB, AUXAMB) VALUES
    (1, '10101012', 'Consulta em consultório (no horário normal ou preestabelecido)', 0, 0, 0),
    (2, '40101010', 'ECG convencional de até 12 derivações', 0, 0, 0),
    (3, '40304361', 'Hemograma com contagem de plaquetas ou frações', 0, 0, 0),
    (4, '40302040', 'Glicose - pesquisa e/ou dosagem', 0, 0, 0),
    (5, '30101018', 'Exérese de lesão de pele', 0, 1, 0),
    (6, '31009166', 'Herniorrafia inguinal unilateral', 0, 3, 1);

CREATE TABLE CBHPM (
    NUMAMB INTEGER,
    CODAMB TEXT(12),
    NOMAMB TEXT(120),
    QCHAMB DOUBLE,
    PORAMB SMALLINT,
    AUXAMB SMALLINT
);
INSERT INTO CBHPM (NUMAMB, CODAMB, NOMAMB, QCHAMB, PORAMB, AUXAMB) VALUES
    (1, '10101012', 'Consulta em consultório (no horário normal ou preestabelecido)', 0, 0, 0),
    (2, '40101010', 'ECG convencional de até 12 derivações', 0, 0, 0),
    (3, '40304361', 'Hemograma com contagem de plaquetas ou frações', 0, 0, 0),
    (4, '40302040', 'Glicose - pesquisa e/ou dosagem', 0, 0, 0),
    (5, '30101018', 'Exérese de lesão de pele', 0, 1, 0),
    (6, '31009166', 'Herniorrafia inguinal unilateral', 0, 3, 1);

-- Medications (imported into Remedios). NOCREM: commercial name, NOQREM: chemical name.
CREATE TABLE Remedios (
    NUMREM INTEGER,
    NOCREM TEXT(40),
    NOQREM TEXT(100),
    APRREM TEXT(60),
    USOREM TEXT(30),
    POSREM TEXT(200),
    FORREM LONGTEXT,
    ORIREM LONGTEXT,
    INDREM LONGTEXT,
    OBSREM LONGTEXT,
    CINREM LONGTEXT
);
INSERT INTO Remedios (NUMREM, NOCREM, NOQREM, APRREM, USOREM, POSREM, FORREM, ORIREM, INDREM, OBSREM, CINREM) VALUES
    (1, 'Paracetamol', 'Paracetamol', 'Comprimido 500 mg', 'Oral',
        '1 comprimido de 6 em 6 horas, se dor ou febre', NULL, NULL, 'Dor e febre', NULL,
        'Hipersensibilidade ao paracetamol'),
    (2, 'Dipirona Sódica', 'Dipirona sódica', 'Solução oral 500 mg/ml', 'Oral',
        '20 a 40 gotas até de 6 em 6 horas, se dor ou febre', NULL, NULL, 'Dor e febre', NULL,
        'Hipersensibilidade às pirazolonas'),
    (3, 'Amoxicilina', 'Amoxicilina', 'Cápsula 500 mg', 'Oral',
        '1 cápsula de 8 em 8 horas por 7 dias', NULL, 'Tomar até o fim do tratamento',
        'Infecções bacterianas sensíveis', NULL, 'Alergia às penicilinas'),
    (4, 'Omeprazol', 'Omeprazol', 'Cápsula 20 mg', 'Oral',
        '1 cápsula em jejum pela manhã', NULL, NULL, 'Gastrite e úlcera péptica', NULL, NULL),
    (5, 'Losartana Potássica', 'Losartana potássica', 'Comprimido 50 mg', 'Oral',
        '1 comprimido ao dia', NULL, NULL, 'Hipertensão arterial', NULL, 'Gravidez');

-- Postal codes, read by code (Cep = n) or street name.
CREATE TABLE CEP (
    CEP INTEGER,
    Logradouro TEXT(72),
    Bairro TEXT(72),
    Cidade TEXT(72),
    Estado TEXT(2)
);
INSERT INTO CEP (CEP, Logradouro, Bairro, Cidade, Estado) VALUES
    (1310100, 'Avenida Paulista', 'Bela Vista', 'São Paulo', 'SP'),
    (22021001, 'Avenida Atlântica', 'Copacabana', 'Rio de Janeiro', 'RJ');

-- Street types (Licenca.ENDTIP; 0 means none) with TISS street-type codes.
CREATE TABLE TipoLogradouro (
    Codigo SMALLINT,
    Descricao TEXT(40)
);
INSERT INTO TipoLogradouro (Codigo, Descricao) VALUES
    (0, ''),
    (4, 'Alameda'),
    (8, 'Avenida'),
    (31, 'Estrada'),
    (65, 'Praça'),
    (81, 'Rua'),
    (90, 'Rodovia');

-- Accommodation types for the fees guide; the first item in name order (code 0) means none.
CREATE TABLE TipoAcomodacao (
    Codigo SMALLINT,
    Descricao TEXT(40)
);
INSERT INTO TipoAcomodacao (Codigo, Descricao) VALUES
    (0, ''),
    (1, 'Apartamento'),
    (2, 'Enfermaria'),
    (3, 'UTI');
