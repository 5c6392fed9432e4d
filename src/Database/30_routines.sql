-- The dbo routines the code calls, written from their callers.

-- Value of one "KEY:value" entry in an ATTRIBUTES text whose entries end with a literal \n.
CREATE FUNCTION dbo.getattvalue(attributes text, attname text) RETURNS citext LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN strpos(lower($1), lower($2)) > 0
              THEN split_part(substr($1, strpos(lower($1), lower($2)) + length($2)), '\n', 1)::citext END
$$;

-- The entries of a separated list, as rows of column pnr.
CREATE FUNCTION dbo.spsplitstring(list text, separator text) RETURNS TABLE (pnr citext) LANGUAGE sql IMMUTABLE AS $$
  SELECT btrim(x)::citext FROM unnest(string_to_array($1, $2)) AS x
$$;

-- A list of person numbers (separated by sep) as the persons' names (IDENT) joined by outsep;
-- numbers without a person give unknown, or are left out when unknown is ''.
CREATE FUNCTION dbo.pnrstonames(pnrs text, sep text, outsep text, unknown text) RETURNS citext LANGUAGE sql STABLE AS $$
  SELECT string_agg(coalesce(rtrim(p.ident), nullif($4, '')), $3 ORDER BY s.ord)::citext
  FROM unnest(string_to_array($1, $2)) WITH ORDINALITY AS s(pnr, ord)
  LEFT JOIN t_fms_person p ON p.pnr = btrim(s.pnr)
  WHERE btrim(s.pnr) <> ''
$$;

-- Copies the responsibles of one category from the template object (rkvid "liegid-objid") to every
-- object of the comma-separated list: an existing row of that category is overwritten, a missing one added.
CREATE PROCEDURE dbo.createobjektverantwortliche(kategorie text, templaterkvid text, selrkvids text) LANGUAGE sql AS $$
  UPDATE t_objekt_verantwortliche t
     SET beschreibung = v.beschreibung, pnr = v.pnr, chdat = localtimestamp
    FROM t_objekt_verantwortliche v
   WHERE v.rkvid = $2 AND v.kategorie = $1 AND t.kategorie = $1 AND t.rkvid <> $2
     AND t.rkvid IN (SELECT btrim(x) FROM unnest(string_to_array($3, ',')) AS x);
  INSERT INTO t_objekt_verantwortliche (rkvid, kategorie, beschreibung, pnr, crdat)
  SELECT btrim(x), v.kategorie, v.beschreibung, v.pnr, localtimestamp
    FROM t_objekt_verantwortliche v, unnest(string_to_array($3, ',')) AS x
   WHERE v.rkvid = $2 AND v.kategorie = $1 AND btrim(x) <> '' AND btrim(x) <> $2
     AND NOT EXISTS (SELECT 1 FROM t_objekt_verantwortliche e WHERE e.rkvid = btrim(x) AND e.kategorie = $1);
$$;
