<html><head><title>Pictures</title></head>
<body><p>Pick a banner on the Pictures tab to see its picture here.</p></body></html>
