-- Creates the role, the three databases and their fixed tables, and fills the damper catalogue;
-- what exists already is kept. Run as the server's superuser: psql -f setup.sql
-- (-v suffix=NAME makes databases whose names end in NAME, as the tests use).
\set ON_ERROR_STOP on
\if :{?suffix}
\else
\set suffix ''
\endif
SELECT 'CREATE ROLE dralaren LOGIN PASSWORD ''dralaren''' WHERE NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'dralaren')
\gexec
SELECT format('CREATE DATABASE %I OWNER dralaren', name || :'suffix') FROM unnest(ARRAY['damperdatabase', 'savedprojects', 'projectheaders']) AS name
    WHERE NOT EXISTS (SELECT FROM pg_database WHERE datname = name || :'suffix')
\gexec

\connect damperdatabase:suffix
SET ROLE dralaren;
CREATE TABLE IF NOT EXISTS dampers (name text, width integer, height integer, zeta double precision, price double precision);
INSERT INTO dampers SELECT * FROM (VALUES
    ('FD60', 200, 200, 1.6, 95.0), ('FD60', 400, 400, 1.2, 160.0), ('FD60', 600, 400, 1.1, 210.0),
    ('FD120', 200, 200, 2.0, 140.0), ('FD120', 400, 400, 1.5, 230.0), ('FD120', 600, 600, 1.3, 330.0)) AS catalogue
    WHERE NOT EXISTS (SELECT FROM dampers);

\connect projectheaders:suffix
SET ROLE dralaren;
CREATE TABLE IF NOT EXISTS projectnumber (nextnumber integer NOT NULL);
INSERT INTO projectnumber SELECT 0 WHERE NOT EXISTS (SELECT FROM projectnumber);
