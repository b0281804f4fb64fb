// Stands in for the Google Geocoding API (maps/api/geocode/json) on 127.0.0.1:8094 (GEOCODE_PORT), which the desktop
// program's GoogleMap control calls for an address: Google can't be reached here. It places a US address by its ZIP code,
// else by its city and state, with the ZIP code data of the npm package "zipcodes", and answers as Google does
// (status OK with the location, or ZERO_RESULTS).
const http = require('http');
const zipcodes = require('zipcodes');
const port = parseInt(process.env.GEOCODE_PORT || '8094', 10);

function geocode(address) {
  const zip = (address.match(/\b(\d{5})(?:-\d{4})?\b(?!.*\b\d{5}\b)/) || [])[1];
  let place = zip ? zipcodes.lookup(zip) : undefined;
  if (!place) {
    const parts = address.split(',').map(s => s.trim()).filter(s => s);
    const state = (parts.length ? parts[parts.length - 1] : '').replace(/\s*\d{5}(-\d{4})?$/, '').trim();
    const city = parts.length > 1 ? parts[parts.length - 2] : '';
    const found = city && state ? zipcodes.lookupByName(city, state) : [];
    if (found.length) place = found[0];
  }
  return place;
}

http.createServer((req, res) => {
  const url = new URL(req.url, 'http://127.0.0.1');
  let reply;
  if (url.pathname !== '/maps/api/geocode/json') {
    res.writeHead(404); res.end(); return;
  }
  const place = geocode(url.searchParams.get('address') || '');
  if (place) {
    reply = { status: 'OK', results: [{
      formatted_address: `${place.city}, ${place.state} ${place.zip}, USA`,
      geometry: { location: { lat: place.latitude, lng: place.longitude }, location_type: 'APPROXIMATE' },
      types: ['postal_code'] }] };
  } else {
    reply = { status: 'ZERO_RESULTS', results: [] };
  }
  res.writeHead(200, { 'Content-Type': 'application/json; charset=UTF-8' });
  res.end(JSON.stringify(reply));
}).listen(port, '127.0.0.1');
