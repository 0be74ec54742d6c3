-- The sequence creator stand-in's table (stubs/TTSeqCreator.vb): one sequence per purpose.
CREATE TABLE SEQ_tSequence (
    Purpose      text PRIMARY KEY,
    StartValue   bigint NOT NULL,
    Increment    bigint NOT NULL,
    MaxValue     bigint NOT NULL,
    CurrentValue bigint
);
